' Builds and previews a plain-text job work and delivery challan for one production number, after
' the user confirms they want to print. Header data comes from one of two joins, chosen by the
' form tag. That row fills the two address columns and the production and order lines. A second
' pass reads colour and size rows, or one quantity per colour for type "C", and prints them as a
' grid. Each colour line ends in its own total, a grand total row follows, and the page closes
' with signature lines. The DosPrint object carries margins, column settings and page state across
' every print call, so each line repeats the NewLine and Tab pattern before printing.
Partial Module ModReport

    Public Sub Dos_CuttingReport(ByVal lngPoNo As Long, ByVal StrFormTag As String, ByVal type As String)
        ' Answering No leaves before any query runs or anything is printed.
        If MsgBox("Do you want to print", MsgBoxStyle.YesNo, "Production") = MsgBoxResult.No Then Exit Sub
        Dim mRow As DataRow
        Dim liLoop As Integer
        Dim Qty As Long
        Dim AllQty As Long

        Dim ds As New DataSet
        Dim objProductbj As New WovenServ.WovenService
        Dim StrQry As String, strXml As String, strProcess As String

        Dim ds2 As DataSet
        Dim strProdQry As String

        Dim objReport As New DosPrint

        Dim rowno As Integer
        Dim row As DataRow

        Dim StrHeader As String

        Dim MaxSz As Integer

        ' Both queries yield one row per colour detail, and each row repeats the same header,
        ' company and party fields. Only the "PP" query joins a vendor and selects the V* columns,
        ' which is why the "To" vendor block further down is printed only for that tag.
        If StrFormTag = "PP" Then
            StrQry = "Select D.ProdNo,Convert(Varchar(10),H.ProdDt,103) as ProdDt,H.WoNo,OD.OrderId, " & _
                     " Co.company,Co.Addr1 as CAddr1,Co.Addr2 as CAddr2,Co.Addr3 as CAddr3,Co.Area as CArea,Co.City as CCity,Co.State as CState,Co.Country as CCountry,Co.PinCode as CPinCode,Co.Tel as CTel, " & _
                     " G.Garment,OD.OrderNo, " & _
                     " GM.AccName,Gm.Addr1 as BAddr1,Gm.Addr2 as BAddr2,GM.Addr3 as BAddr3,GM.Area as BArea,Gm.City as BCity,GM.State as BState,Gm.country as BCountry,Gm.Pincode as BPinCode,GM.Tel as BTel, " & _
                     " V.AccName as Vendor,V.Addr1 as VAddr1,V.Addr2 as VAddr2,V.Addr3 as VAddr3,V.Area as VArea,V.City as VCity,V.State as VState,V.country as VCountry,V.Pincode as VPinCode,V.Tel as VTel, " & _
                     " OD.Ipono, convert(Varchar(20),OD.Style) + '/' + Convert(Varchar(20),OD.ArtNo) as StyleArt, " & _
                     " H.Remarks,WH.WoNo as WoNo, convert(Varchar(10),Wh.WoDt ,103) as WoDt, " & _
                     " D.color,D.ColorSlNo,D.TotQty,D.NRate,D.Amount " & _
                     " from  tblDlyProdHdr H,tblDlyProdColorDtl D,tblWoHdr WH,tblOrderDtl OD, " & _
                     " tblCompanyMst Co,tblGarmentMst G,tblGenMst GM,tblGenMst V " & _
                     "  where   H.ProdNo = D.ProdNo and H.woNo = WH.WoNo and " & _
                     "  OD.OrderId  = WH.OrderID and Co.CompanyId  = OD.companyId and H.VendorId = V.AccId And G.GarmentId = Od.GarmentId And WH.UnitId = GM.AccId and H.ProdNo = " & Val(lngPoNo) & _
                     " Order by H.ProdNo,D.ColorSlNo "
        Else
            ' Outside "PP", the company block comes from tblGenMst through H.currunitid, and the
            ' second party comes from H.Issuedto rather than the work order unit.
            StrQry = "Select D.ProdNo,Convert(Varchar(10),H.ProdDt,103) as ProdDt,H.WoNo,OD.OrderId, " & _
                     " Co.AccName as Company,Co.Addr1 as CAddr1,Co.Addr2 as CAddr2,Co.Addr3 as CAddr3,Co.Area as CArea,Co.City as CCity,Co.State as CState,Co.Country as CCountry,Co.PinCode as CPinCode,Co.Tel as CTel, " & _
                     " G.Garment,OD.OrderNo, " & _
                     " GM.AccName,Gm.Addr1 as BAddr1,Gm.Addr2 as BAddr2,GM.Addr3 as BAddr3,GM.Area as BArea,Gm.City as BCity,GM.State as BState,Gm.country as BCountry,Gm.Pincode as BPinCode,GM.Tel as BTel, " & _
                     " OD.Ipono, convert(Varchar(20),OD.Style) + '/' + Convert(Varchar(20),OD.ArtNo) as StyleArt, " & _
                     " H.Remarks,WH.WoNo as WoNo, convert(Varchar(10),Wh.WoDt ,103) as WoDt, " & _
                     " D.color,D.ColorSlNo,D.TotQty,D.NRate,D.Amount " & _
                     " from  tblDlyProdHdr H,tblDlyProdColorDtl D,tblWoHdr WH,tblOrderDtl OD, " & _
                     " tblGenMst Co,tblGarmentMst G,tblGenMst GM " & _
                     " where   H.ProdNo = D.ProdNo and H.woNo = WH.WoNo and " & _
                     "  OD.OrderId  = WH.OrderID and Co.AccId  = H.currunitid and  G.GarmentId = Od.GarmentId And H.Issuedto = GM.AccId and H.ProdNo = " & Val(lngPoNo) & _
                     " Order by H.ProdNo,D.ColorSlNo "
        End If
        ' The service returns XML, and GetDataSet turns that XML back into a DataSet for row
        ' access.
        strXml = objProductbj.ExecuteQuery(StrQry).OuterXml
        ds = GetDataSet(strXml, "")

        strProcess = ""
        ds2 = New DataSet
        ' The process name is printed in brackets under the title. If this lookup finds no row,
        ' strProcess stays empty and the heading prints as "()".
        strProdQry = "select mst.ProdName from tblprodprocessmst mst,tbldlyprodhdr hdr where " & _
                     " hdr.ProdProcessId = mst.ProdProcessId And hdr.ProdNo =" & lngPoNo.ToString()
        ds2 = ExecuateQuery(strProdQry)
        If Not ds2 Is Nothing Then
            If ds2.Tables.Count > 0 Then
                If ds2.Tables(0).Rows.Count > 0 Then strProcess = ds2.Tables(0).Rows(0)("ProdName").ToString()
            End If
        End If

        ' The page is 70 characters wide and 72 lines long. Later blocks divide this width into
        ' two 35-character columns.
        objReport.LeftMargin = 2
        objReport.TopMargin = 1
        objReport.BottomMargin = 1
        objReport.PageHeight = 72
        objReport.AllowPageNo = True
        objReport.PageWidth = 70
        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)
        ' The fixed run of spaces separates the time on the left from the date on the same line.
        objReport.PrintString("Time : " & Now.ToShortTimeString() & "                                     Date : " & Now.ToShortDateString(), 0, DosPrint.Align.Left, " ")
        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)
        objReport.PrintHeader("Job Work cum Delivery challan", objReport.PageWidth, DosPrint.Align.Centre, " ")
        objReport.NewLine(1)
        objReport.PrintHeader("(" & strProcess & ")", objReport.PageWidth, DosPrint.Align.Centre, " ")
        objReport.NewLine(1)
        ' Two columns of 35 characters fill the page width. The left column holds the company
        ' details and the right column holds the party from AccName and the B* fields.
        objReport.TableColumnCount = 2
        objReport.AllColumnWidth = 35
        objReport.AllColumnAlignment = DosPrint.Align.Left
        objReport.Tab(objReport.LeftMargin)
        objReport.PrintTableTopBorder()
        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)

        If ds.Tables.Count > 0 Then
            ' Only the first row is used here, because the header fields are the same on every row
            ' of the join.
            mRow = ds.Tables(0).Rows(0)
            objReport.PrintItem(New String() {Trim(mRow("Company")), Trim(mRow("AccName"))}, -1)
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintItem(New String() {Trim(mRow("CAddr1")) & "," & Trim(mRow("CAddr2")), Trim(mRow("BAddr1")) & "," & Trim(mRow("BAddr2"))}, -1)
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintItem(New String() {Trim(mRow("CArea")), Trim(mRow("BArea"))}, -1)
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintItem(New String() {Trim(mRow("CCity")) & " : " & Trim(mRow("CPinCode")), Trim(mRow("BCity")) & " : " & Trim(mRow("BPinCode"))}, -1)
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintItem(New String() {Trim(mRow("CState")), Trim(mRow("BState"))}, -1)
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintItem(New String() {"Ph. No. : " & Trim(mRow("CTel")), "Ph. No.: " & Trim(mRow("BTel"))}, -1)
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.CloseTable()
            objReport.NewLine(1)

            ' The "PP" query is the only one that selects the Vendor and V* columns, so this block
            ' must stay tied to that tag.
            If StrFormTag = "PP" Then
                objReport.TableColumnCount = 1
                objReport.AllColumnWidth = 35
                objReport.AllColumnAlignment = DosPrint.Align.Left
                objReport.Tab(objReport.LeftMargin)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintString("To", 0, DosPrint.Align.Left, " ")
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintTableTopBorder()
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintItem(New String() {Trim(mRow("Vendor"))}, -1)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintItem(New String() {Trim(mRow("VAddr1")) & "," & Trim(mRow("VAddr2"))}, -1)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintItem(New String() {Trim(mRow("VArea"))}, -1)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintItem(New String() {Trim(mRow("VCity")) & " : " & Trim(mRow("VPinCode"))}, -1)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintItem(New String() {Trim(mRow("VState"))}, -1)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.PrintItem(New String() {"Ph. No. : " & Trim(mRow("VTel"))}, -1)
                objReport.NewLine(1)
                objReport.Tab(objReport.LeftMargin)
                objReport.CloseTable()
                objReport.NewLine(1)
            End If

            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            ' WoDt and ProdDt arrive as dd/mm/yyyy text (SQL style 103). They are parsed with
            ' that exact pattern, so day and month are read correctly whatever the current
            ' culture is.
            objReport.PrintString("WO.No.- WODt : " & Trim(mRow("WONO")) & "-" & DateTime.ParseExact(Trim(mRow("WoDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "", 0, DosPrint.Align.Left, " ")
            ' Prod No and date follow on the same line, four positions after the work order text.
            objReport.Tab(4)
            objReport.PrintString("Prod No - Date : " & Val(mRow("ProdNo")), 0, DosPrint.Align.Left, " ")
            ' Concatenating the parsed Date turns it back into text using the current culture's
            ' date format.
            objReport.PrintString("-" & DateTime.ParseExact(Trim(mRow("ProdDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture), 0, DosPrint.Align.Left, " ")
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintString("Garments : " & Trim(mRow("Garment")), objReport.PageWidth, DosPrint.Align.Left, " ")
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            ' Val prints IPONO as a number, so any non-numeric tail is dropped.
            objReport.PrintString("IPONO.: " & Val(mRow("IPONO")) & " OrderNo.:" & Trim(mRow("OrderNO")) & " Style/ArtNo : " & Trim(mRow("StyleArt")), objReport.PageWidth, DosPrint.Align.Left, " ")
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintString("Remarks : " & Trim(mRow("Remarks")), objReport.PageWidth, DosPrint.Align.Left, " ")
            mRow = Nothing
        End If
        objReport.NewLine(1)

        strXml = Nothing
        ds = New System.Data.DataSet
        StrQry = ""
        ' isnull(Max(...),0) guarantees a single row. MaxSz is 0 when the production has no size
        ' detail, and otherwise it is the highest size serial across all colours.
        StrQry = "Select isnull(Max(SizeSlNo),0) as SizeMax from tblDlyProdColorDtl C,tblDlyProdSizeDtl S " & _
                  "  where  C.ProdNo = S.ProdNo And C.prodNo = " & Val(lngPoNo) & " And C.ColorSlNo = S.ColorSlNo"
        strXml = objProductbj.ExecuteQuery(StrQry).OuterXml
        ds = GetDataSet(strXml, "")
        If ds.Tables.Count > 0 Then
            MaxSz = ds.Tables(0).Rows(0)("SizeMax")
        End If
        ' Any type other than "C" lists every size row, ordered by colour and then size serial.
        ' The grid loop below relies on this ordering to detect where a colour starts and ends.
        If type <> "C" Then
            StrQry = " Select C.Color as Color,C.colorSlNo as ColorSlNo, Case When C.LineId>0 then isnull((Select isnull(LineName,'') from tblLineHdr where C.LineId=LineId),'') Else '' End  as Line,H.EntryType, " & _
                     " S.SizeSlNo as SizeSlNo,S.ASize as ASize ,S.NQty as SizeQty from  tblDlyProdColorDtl C, " & _
                     " tblDlyProdSizeDtl S,tblDlyprodHdr as H " & _
                     " where  H.ProdNo=C.ProdNo and H.ProdNo=S.ProdNo and C.ProdNo = S.ProdNo And  C.prodNo =" & Val(lngPoNo).ToString() & " And C.ColorSlNo = S.ColorSlNo " & _
                     " Order by C.ColorSlNo,S.sizeSlNo"

        Else
            ' For type "C", distinct collapses the size join to one record per colour. That record
            ' carries the colour's TotQty as a single quantity with size serial 1, so each colour
            ' prints one quantity cell in a single size column.
            StrQry = " Select distinct C.Color as Color,C.colorSlNo as ColorSlNo, Case When C.LineId>0 then isnull((Select isnull(LineName,'') from tblLineHdr where C.LineId=LineId),'') Else '' End  as Line,H.EntryType, " & _
                    " 1 as SizeSlNo,'' as ASize ,C.TOtqty as SizeQty from  tblDlyProdColorDtl C, " & _
                    " tblDlyProdSizeDtl S,tblDlyprodHdr as H " & _
                    " where  H.ProdNo=C.ProdNo and H.ProdNo=S.ProdNo and C.ProdNo = S.ProdNo And  C.prodNo =" & Val(lngPoNo).ToString() & " And C.ColorSlNo = S.ColorSlNo " & _
                    " Order by ColorSlNo"
            ' One size column is reserved to match the single SizeSlNo 1 record that each colour
            ' carries.
            MaxSz = 1

        End If

        strXml = Nothing

        ds = New System.Data.DataSet
        ' A fresh service instance runs the grid query.
        objProductbj = New WovenServ.WovenService
        strXml = objProductbj.ExecuteQuery(StrQry).OuterXml
        ds = GetDataSet(strXml, "")
        StrHeader = ""
        If ds.Tables.Count > 0 Then

            ' The EntryType of the first row decides the layout for the whole table. With 0, the
            ' columns are Color, Line, one per size and Total, so 3 sizes give 6 columns. With any
            ' other value there are only Color, Line and Total, and MaxSz is cleared so that Total
            ' lands at index 2.
            If Val(ds.Tables(0).Rows(0)("EntryType")) = 0 Then
                objReport.TableColumnCount = MaxSz + 3
            Else
                objReport.TableColumnCount = 3
                MaxSz = 0
            End If
            objReport.ColumnHeader(0) = "Color"
            objReport.ColumnWidth(0) = 13
            objReport.ColumnWrap(0) = True
            objReport.ColumnHeader(1) = "Line"
            objReport.ColumnWidth(1) = 7


            If Val(ds.Tables(0).Rows(0)("EntryType")) = 0 Then
                ' Size headers come from the first MaxSz rows. Given the sort order, these are the
                ' sizes of the first colour. Each size also adds one empty "#" slot to StrHeader,
                ' so the grand total row stays aligned under the grid.
                For liLoop = 0 To MaxSz - 1
                    objReport.ColumnHeader(liLoop + 2) = Trim(ds.Tables(0).Rows(liLoop)("ASize"))
                    StrHeader = StrHeader & "#"
                    objReport.ColumnAlignment(liLoop + 2) = DosPrint.Align.Centre
                    ' The 35 characters left after Color, Line and Total are shared among the size
                    ' columns. For example, 5 sizes get 7 characters each.
                    objReport.ColumnWidth(liLoop + 2) = 35 / MaxSz
                Next
            End If
            objReport.ColumnHeader(MaxSz + 2) = "Total"
            objReport.ColumnAlignment(MaxSz + 2) = DosPrint.Align.Centre
            objReport.ColumnWidth(MaxSz + 2) = 10

            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)


            objReport.PrintTableTopBorder()
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            ' The header row, its top border and its closing rule are printed once, before any
            ' colour line.
            objReport.PrintTableHeader(DosPrint.Align.Centre, True)
            objReport.NewLine(1)

            objReport.Tab(objReport.LeftMargin)
            objReport.PrintTableClosingHeader()

            objReport.Tab(objReport.LeftMargin)

            Dim StrHead1 As String = Nothing

            Dim Flag As String

            ' Each colour line is built as one "#"-joined string in StrHead1 and split into cells
            ' when printed. A row with SizeSlNo 1 opens a colour and adds the Line cell, plus the
            ' colour name when Flag is set. Every row adds its quantity cell. The colour total is
            ' appended when the colour ends.
            For RowNo = 0 To ds.Tables(0).Rows.Count - 1
                row = ds.Tables(0).Rows(RowNo)

                If Val(row("SizeSlNo")) = 1 Then
                    If RowNo = 0 Then
                        ' The first row always starts a line, so it always gets the colour name.
                        Flag = True
                    End If
                    If Flag = True Then StrHead1 = StrHead1 & Trim(ds.Tables(0).Rows(RowNo)("Color"))

                    Flag = False
                    StrHead1 = StrHead1 & "#" & Trim(ds.Tables(0).Rows(RowNo)("Line"))

                    StrHead1 = StrHead1 & "#" & Trim(ds.Tables(0).Rows(RowNo)("SizeQty"))
                    ' Qty holds the running total for the current colour and is reset after each
                    ' printed line. AllQty holds the running total across all colours and feeds
                    ' the final row.
                    Qty = Qty + Val(row("sizeQty"))


                    AllQty = AllQty + Val(ds.Tables(0).Rows(RowNo)("SizeQty"))

                Else

                    StrHead1 = StrHead1 & "#" & Trim(ds.Tables(0).Rows(RowNo)("SizeQty"))
                    Qty = Qty + Val(row("sizeQty"))


                    AllQty = AllQty + Val(ds.Tables(0).Rows(RowNo)("SizeQty"))
                End If
                ' Flag records whether the next row belongs to another colour, so the next
                ' SizeSlNo 1 row knows to write the colour name.
                If RowNo < ds.Tables(0).Rows.Count - 1 Then
                    If Val(ds.Tables(0).Rows(RowNo)("colorslNo")) <> Val(ds.Tables(0).Rows(RowNo + 1)("colorslNo")) Then
                        Flag = True
                    Else
                        Flag = False

                    End If
                End If
                If RowNo = ds.Tables(0).Rows.Count - 1 Then Flag = True
                ' The next row opening a new size sequence means this colour is complete. Its
                ' total is appended and the line is printed. For example, Red on line L1 with
                ' sizes 10 and 5 prints the cells Red, L1, 10, 5 and 15.
                If RowNo < ds.Tables(0).Rows.Count - 1 Then
                    If Val(ds.Tables(0).Rows(RowNo + 1)("SizeSlNo")) = 1 And RowNo >= 0 Then
                        StrHead1 = StrHead1 & "#" & Val(Qty)
                        objReport.NewLine(1)
                        objReport.Tab(objReport.LeftMargin)
                        objReport.PrintItem(StrHead1.Split("#"c), -1)
                        StrHead1 = ""
                        ' Assigning Nothing to a Long sets it to 0, which restarts the per-colour
                        ' total.
                        Qty = Nothing

                    End If
                End If
                ' The last row has no next row to test, so the final colour is flushed here.
                If RowNo = ds.Tables(0).Rows.Count - 1 Then
                    StrHead1 = StrHead1 & "#" & Val(Qty)
                    objReport.NewLine(1)
                    objReport.Tab(objReport.LeftMargin)
                    objReport.PrintItem(StrHead1.Split("#"c), -1)
                    StrHead1 = ""
                    Qty = Nothing
                End If
                row = Nothing
            Next

            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.CloseTable()
            ' StrHeader already holds one empty slot per size, so the split gives empty cells,
            ' then "Total" in the last size column, then the grand total in the Total column. With
            ' 2 sizes, "##" becomes "###Total#n", which yields 5 cells for 5 columns. With no size
            ' columns, "Total" falls under Line.
            StrHeader = StrHeader & "#Total#" & Val(AllQty)
            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.PrintItem(StrHeader.Split("#"c), -1)


            objReport.NewLine(1)
            objReport.Tab(objReport.LeftMargin)
            objReport.CloseTable()
        End If

        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)
        ' The preparer's name and the company in the signature line come from the global user and
        ' company details, not from the queried rows.
        objReport.PrintString("Goods Prepared By : " & Trim(gblUserDet.strUserName), objReport.PageWidth, DosPrint.Align.Left, " ")
        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)
        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)

        objReport.PrintString("Issued By                   Received By    For " & gblCompDet.Company, objReport.PageWidth, DosPrint.Align.Left, " ")
        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)
        objReport.NewLine(1)
        objReport.Tab(objReport.LeftMargin)
        objReport.PrintString("Signature                   Signature            Authorised Signature", 0, DosPrint.Align.Left, " ")

        ' The page is closed before the built report is displayed.
        objReport.EndPage()
        objReport.DisplayReport(1)
    End Sub

End Module
