' Server stand-in operations of the report selection screens (FrmReportSel, FrmReportSelNew) and
' the report module (ModReport): the order and colour transfers, and the data of the reports they
' print.
Partial Public Class Operations

    ''' <summary>
    ''' Order Transfer: moves an IPO (its header and its order lines) to another company and buyer;
    ''' "" when done, "Error: ..." when the update fails.
    ''' </summary>
    Public Shared Function OrderTranfer(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@CompanyId") = Val(c.Text("lngCompanyId"))
        parameters("@BuyerId") = Val(c.Text("lngBuyerId"))
        parameters("@Ipono") = Val(c.Text("lngIpono"))
        Return Statement(Function() Db.Run("update tblOrderHdr set CompanyId = @CompanyId, BuyerId = @BuyerId where IPONO = @Ipono;" &
                                           "update tblOrderDtl set CompanyId = @CompanyId, BuyerId = @BuyerId where IPONO = @Ipono", parameters))
    End Function

    ''' <summary>
    ''' Colour Transfer: renames a colour of an order line in its assortment; "" when done.
    ''' </summary>
    Public Shared Function ColorTranfer(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@OrderId") = Val(c.Text("orderid"))
        parameters("@OldColor") = c.Text("oldcol")
        parameters("@NewColor") = c.Text("newcol")
        Return Statement(Function() Db.Run("update tblAssortHdr set Color = @NewColor where OrderId = @OrderId and Color = @OldColor;" &
                                           "update tblAssortDtl set Color = @NewColor where OrderId = @OrderId and Color = @OldColor", parameters))
    End Function

    ''' <summary>
    ''' The order sheet of an IPO (Excel_Reports/Excel2.OrderSheetPrint): its order lines, sizes, colours,
    ''' the quantity of each colour in each size, packing and special instructions, picture, terms, then
    ''' the ratio colours and their size ratios, in the order the callers name the tables.
    ''' </summary>
    Public Shared Function OrderSheetReteriveForPrint(ByVal c As SoapCall) As Object
        Return OrderSheet(Val(c.Text("lngIpono")), 0)
    End Function

    ''' <summary>
    ''' The factory order sheet (Excel2.FactoryOrderSheet): the order sheet of the lines of one work
    ''' order, with the production processes of the costing the IPO was booked from (one empty row
    ''' when it has none) before the ratio tables.
    ''' </summary>
    Public Shared Function FactoryOrderSheetReteriveForPrint(ByVal c As SoapCall) As Object
        Dim ds = OrderSheet(Val(c.Text("lngIpono")), Val(c.Text("lngWono")))
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@Ipono") = Val(c.Text("lngIpono"))
        Dim process = ds.Tables.Add("Process")
        process.Columns.Add("Process")
        For Each r As DataRow In Db.Procedure("FactoryOrderSheet_ProductionProcess", parameters).Tables(0).Rows
            process.Rows.Add(r("ProdName"))
        Next
        If process.Rows.Count = 0 Then process.Rows.Add("")
        For Each ratio In {ds.Tables(8), ds.Tables(9)}
            ds.Tables.Remove(ratio)
            ds.Tables.Add(ratio)
        Next
        Return ds
    End Function

    Private Const OrderLines As String = "from tblOrderDtl D left join tblWoHdr W on W.OrderId = D.OrderId where D.IPONO = @Ipono and (@WoNo = 0 or W.WoNo = @WoNo)"
    Private Const Sizes As String = "(select A.ASize, min(A.SizeSlNo) as SlNo from tblAssortDtl A where A.OrderId in (select D.OrderId " & OrderLines & ") group by A.ASize)"

    Private Shared Function OrderSheet(ByVal ipono As Integer, ByVal wono As Integer) As DataSet
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@Ipono") = ipono
        parameters("@WoNo") = wono
        ' {0} picks the colours: all of them ("1"; the callers' colour loops mark the ratio packs among
        ' them) or the ratio packs alone; {1} is the size column summed, and its name.
        Dim colours = "from tblAssortHdr H left join tblColorMst C on C.ColorId = H.ColorId where H.OrderId in (select D.OrderId " & OrderLines & ") and {0}"
        Dim sizeQty = "select H.OrderId, H.ColorId, H.ColorSlNo as ColorSlno, S.ASize, ifnull((select sum(A.{1}) from tblAssortDtl A where A.OrderId = H.OrderId and A.ColorSlNo = H.ColorSlNo and A.ASize = S.ASize), 0) as {1} " &
                      "from tblAssortHdr H, " & Sizes & " S where H.OrderId in (select D.OrderId " & OrderLines & ") and {0} order by H.OrderId, H.ColorSlNo, S.SlNo;"
        Dim instructions = "select Ins from (select Inst as Ins, SlNo from tblInstDtl where IPONO = @Ipono and InsType = '{0}' union all " &
                           "select '', 0 where not exists (select 1 from tblInstDtl where IPONO = @Ipono and InsType = '{0}')) order by SlNo;"
        Return Db.Run(
            "select D.OrderId, ifnull(B.Buyer,'') as Buyer, ifnull(F.ShCode,'') as SupplierCode, ifnull(F.AccName,'') as Factory, ifnull(F.Addr1,'') as Addr1, " &
            "ifnull(F.Addr2,'') as Addr2, ifnull(D.Style,'') as StyleNo, ifnull(G.Garment,'') as Garment, ifnull(H.Fabric,'') as Fabric, ifnull(D.OrderNo,'') as Pono, " &
            "ifnull(D.ModelNo,'') as ModelNo, ifnull(D.ArtNo,'') as Article, ifnull(CO.Country,'') as Country, ifnull(D.Dest,'') as Dest, D.Qty, D.ShipDt, " &
            "ifnull(W.ConfimCost,0) as Factory_Price, ifnull(D.Rate,0) as Buyer_Price, W.WoNo from tblOrderDtl D join tblOrderHdr H on H.IPONO = D.IPONO " &
            "left join tblBuyerMst B on B.BuyerId = D.BuyerId left join tblGarmentMst G on G.GarmentId = D.GarmentId left join tblCountryMst CO on CO.CountryId = D.CountryId " &
            "left join tblWoHdr W on W.OrderId = D.OrderId left join tblGenMst F on F.AccId = W.UnitId where D.IPONO = @Ipono and (@WoNo = 0 or W.WoNo = @WoNo) order by F.AccName, D.OrderId;" &
            "select ASize from " & Sizes & " order by SlNo;" &
            "select H.OrderId, H.ColorId, H.ColorSlNo as ColorSlno, ifnull(C.ColorCode,'') as ColorCode, ifnull(C.ColorDesc, H.Color) as ColorDesc, H.AssortType " & String.Format(colours, "1") & " order by H.OrderId, H.ColorSlNo;" &
            String.Format(sizeQty, "1", "Qty") &
            String.Format(instructions, "P") & String.Format(instructions, "S") &
            "select ifnull((select I.ImageData from tblImageMst I where I.ImageId = H.F_ImageId), X'') as ImageData from tblOrderHdr H where H.IPONO = @Ipono;" &
            "select trim(ifnull(Term1,'') || ' ' || ifnull(Term2,'')) as TermsAndCond from tblOrderHdr where IPONO = @Ipono;" &
            "select H.OrderId, H.ColorId, H.ColorSlNo as ColorSlno, ifnull(C.ColorCode,'') as ColorCode, ifnull(C.ColorDesc, H.Color) as ColorDesc, H.AssortType, H.Qty, H.ColorSlNo as Cslno, H.OrderQty " & String.Format(colours, "H.AssortType = 'R'") & " order by H.OrderId, H.ColorSlNo;" &
            String.Format(sizeQty, "H.AssortType = 'R'", "Ratio"), parameters)
    End Function

End Class
