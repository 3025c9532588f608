' Server stand-in operations of the purchase, inventory, supplier PI and logistics screens:
' the saves write the rows of the DataSet the screen sends (its GetXml) into the tables
' of db/schema/purchase.sql, the retrieves and prints read them back in the shape the screens
' parse.
Imports System.Text.RegularExpressions
Imports System.Xml

Partial Public Class Operations

    ' ---------------------------------------------------------------- purchase orders

    ''' <summary>
    ''' tblTrimPurHdr, tblTrimPurDtl (RowType 0 new, 1 changed, 3 removed) and tblPoTaxDtl (its
    ''' first row is blank); answers "PurNo#PoNo", the number shown and the key.
    ''' </summary>
    Public Shared Function TrimPurchaseSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        Dim hdr = ds.Tables("tblTrimPurHdr").Rows(0)
        Dim poNo = Val(FieldText(hdr, "PoNo")), purNo As Long
        If FieldText(hdr, "Optype") = "New" OrElse poNo = 0 Then
            poNo = NextNumber("tblTrimPurHdr", "PoNo", "")
            purNo = NextNumber("tblTrimPurHdr", "PurNo", "PoType = @PoType", P("@PoType", FieldText(hdr, "PoType")))
        Else
            purNo = Val(Db.Text(Scalar("select PurNo from tblTrimPurHdr where PoNo = @PoNo", P("@PoNo", poNo))))
            Db.Run("delete from tblTrimPurHdr where PoNo = @PoNo; delete from tblPoTaxDtl where PoNo = @PoNo", P("@PoNo", poNo))
        End If
        Insert("tblTrimPurHdr", hdr, P("@PoNo", poNo, "@PurNo", purNo))
        If ds.Tables.Contains("tblTrimPurDtl") Then
            For Each r As DataRow In ds.Tables("tblTrimPurDtl").Rows
                Db.Run("delete from tblTrimPurDtl where PoNo = @PoNo and POSLNo = @POSLNo", P("@PoNo", poNo, "@POSLNo", Val(FieldText(r, "POSLNo"))))
                If FieldText(r, "RowType") <> "3" Then Insert("tblTrimPurDtl", r, P("@PoNo", poNo))
            Next
        End If
        If ds.Tables.Contains("tblPoTaxDtl") Then
            For Each r As DataRow In ds.Tables("tblPoTaxDtl").Rows
                If Val(FieldText(r, "SlNo")) <> 0 Then Insert("tblPoTaxDtl", r, P("@PoNo", poNo))
            Next
        End If
        Return purNo & "#" & poNo
    End Function

    ''' <summary>"" when deleted; a received order is kept and the reason answered.</summary>
    Public Shared Function TrimPurchaseDelete(ByVal c As SoapCall) As Object
        Dim poNo = P("@PoNo", Val(c.Text("lngPoNo")))
        If Val(Db.Text(Scalar("select count(*) from tblTrimRecHdr where PONo = @PoNo", poNo))) > 0 Then Return "Goods are received against this order; it cannot be deleted."
        Db.Run("delete from tblTrimPurDtl where PoNo = @PoNo; delete from tblPoTaxDtl where PoNo = @PoNo; delete from tblTrimPurHdr where PoNo = @PoNo", poNo)
        Return ""
    End Function

    Const PurLinesSql As String =
        "select D.*, D.Amount as Amt, ifnull(T.ItemDesc, '') as ItemDesc, ifnull(T.ItemCode, '') as ItemCode, " &
        "ifnull(T.OpStock, 0) + ifnull(T.StockQty, 0) as Stock, " &
        "ifnull((select sum(R.RecQty) from tblTrimRecDtl R where R.PONo = D.PoNo and R.POSLNo = D.POSLNo), 0) as Received " &
        "from tblTrimPurDtl D left join tblTrimMst T on T.TrimId = D.TrimId where D.PoNo = @PoNo order by D.POSLNo;"

    ''' <summary>
    ''' Table: the order, its ETA and ETD as dd/MM/yyyy (the screen's date pickers take the text they
    ''' show); Table1: its lines; Table2: the unit it goes to.
    ''' </summary>
    Public Shared Function KTrimGenPurRet(ByVal c As SoapCall) As Object
        Dim ds = Db.Run("select * from tblTrimPurHdr where PoNo = @PoNo;" & PurLinesSql &
            "select U.UnitName, H.ToUnit, H.Type from tblTrimPurHdr H join KPurchaseUnit U on U.TypeID = H.ToUnit and U.Type = H.Type where H.PoNo = @PoNo;",
            P("@PoNo", Val(c.Text("lngPono"))))
        For Each r As DataRow In ds.Tables(0).Rows
            For Each name In {"ETA", "ETD"}
                r(name) = Regex.Replace(Db.Text(r(name)), "^(\d{4})-(\d{2})-(\d{2}).*$", "$3/$2/$1")
            Next
        Next
        Return New Rows(ds)
    End Function

    Public Shared Function TrimPurchaseRet(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select H.*, G.AccName as Vendor from tblTrimPurHdr H left join tblGenMst G on G.AccId = H.VendorID where H.PoNo = @PoNo;" & PurLinesSql,
            P("@PoNo", Val(c.Text("lngPoNo")))))
    End Function

    Public Shared Function PoTaxDetRet(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select * from tblPoTaxDtl where PoNo = @PoNo order by SlNo", P("@PoNo", Val(c.Text("lngPoNo")))))
    End Function

    ''' <summary>
    ''' Table: the order with, when it goes to a unit, the unit's address and tax numbers and, as
    ''' DeliveryTo, the company or unit it goes to; Table1: the vendor; Table2: the lines.
    ''' </summary>
    Public Shared Function OthPurPrint(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(
            "select H.*, H.FShip1 as Fship, strftime('%d/%m/%Y', H.ETD) as ExpTD, strftime('%d/%m/%Y', H.ETA) as ExpTA, " &
            "U.AccName as UnitName, U.Fax, U.STaxNo, U.CTaxNo, U.AreaCode, '' as PanNo, U.STINNo, ifnull(K.UnitName, '') as DeliveryTo " &
            "from tblTrimPurHdr H left join tblGenMst U on U.AccId = H.ToUnit and H.Type = 'U' left join KPurchaseUnit K on K.TypeID = H.ToUnit and K.Type = H.Type where H.PoNo = @PoNo;" &
            "select G.* from tblTrimPurHdr H join tblGenMst G on G.AccId = H.VendorID where H.PoNo = @PoNo;" & PurLinesSql,
            P("@PoNo", Val(c.Text("lngPoNo")))))
    End Function

    ''' <summary>The taxes a purchase order can carry.</summary>
    Public Shared Function GetAllTaxDet(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select * from tblTaxMst order by TaxName", Nothing))
    End Function

    ' ---------------------------------------------------------------- other receipts

    Const OthRecLinesSql As String =
        "select D.TrimId as TrimID, ifnull(T.ItemDesc, '') as ItemDesc, D.nQty as POQty, D.Unit, D.POSLNo as POSLNO, " &
        "ifnull((select sum(R.RecQty) from tblTrimRecDtl R where R.PONo = D.PoNo and R.POSLNo = D.POSLNo and R.RecNo <> @RecNo), 0) as AlRec, "

    ''' <summary>The lines of an order still to receive: ordered, received so far, balance.</summary>
    Public Shared Function OthRetNew(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(OthRecLinesSql & "0 as RecNow, 0 as RecslNo, " &
            "D.nQty - ifnull((select sum(R.RecQty) from tblTrimRecDtl R where R.PONo = D.PoNo and R.POSLNo = D.POSLNo), 0) as BalQty " &
            "from tblTrimPurDtl D left join tblTrimMst T on T.TrimId = D.TrimId where D.PoNo = @PoNo order by D.POSLNo",
            P("@PoNo", Val(c.Text("lngPoNo")), "@RecNo", 0)))
    End Function

    ''' <summary>The lines of a receipt with what its order still lacks beside this receipt.</summary>
    Public Shared Function OthRetEdit(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(OthRecLinesSql & "R0.RecQty as RecNow, R0.RecSLNO as RecslNo, " &
            "D.nQty - ifnull((select sum(R.RecQty) from tblTrimRecDtl R where R.PONo = D.PoNo and R.POSLNo = D.POSLNo and R.RecNo <> @RecNo), 0) as BalQty " &
            "from tblTrimRecDtl R0 join tblTrimPurDtl D on D.PoNo = R0.PONo and D.POSLNo = R0.POSLNo " &
            "left join tblTrimMst T on T.TrimId = D.TrimId where R0.RecNo = @RecNo order by R0.RecSLNO",
            P("@RecNo", Val(c.Text("lngGrNo")))))
    End Function

    ''' <summary>tblOthRecHdr/tblOthRecDtl into the receipt tables; answers the RecNo.</summary>
    Public Shared Function kOthRecSave(ByVal c As SoapCall) As Object
        Return SaveReceipt(XmlArg(c, "xmlDoc"), "tblOthRecHdr", "tblOthRecDtl", "O")
    End Function

    Private Shared Function SaveReceipt(ByVal ds As DataSet, ByVal hdrName As String, ByVal dtlName As String, ByVal recType As String) As String
        Dim hdr = ds.Tables(hdrName).Rows(0)
        Dim recNo = Val(FieldText(hdr, "RecNo")), recsNo As Long
        Dim opType = FieldText(hdr, "Optype")
        If opType = "New" OrElse recNo = 0 Then
            recNo = NextNumber("tblTrimRecHdr", "RecNo", "")
            recsNo = NextNumber("tblTrimRecHdr", "RecSNo", "RecType = @RecType", P("@RecType", recType))
        Else
            recsNo = Val(Db.Text(Scalar("select RecSNo from tblTrimRecHdr where RecNo = @RecNo", P("@RecNo", recNo))))
            Db.Run("update tblTrimMst set StockQty = StockQty - ifnull((select sum(RecQty) from tblTrimRecDtl D where D.RecNo = @RecNo and D.TrimID = tblTrimMst.TrimId), 0);" &
                   "delete from tblTrimRecDtl where RecNo = @RecNo; delete from tblTrimRecHdr where RecNo = @RecNo", P("@RecNo", recNo))
        End If
        If opType = "Delete" Then Return recNo.ToString
        Insert("tblTrimRecHdr", hdr, P("@RecNo", recNo, "@RecSNo", recsNo, "@RecType", recType))
        If ds.Tables.Contains(dtlName) Then
            For Each r As DataRow In ds.Tables(dtlName).Rows
                Insert("tblTrimRecDtl", r, P("@RecNo", recNo, "@PONo", Val(Field(hdr, "PONo"))))
            Next
            Db.Run("update tblTrimMst set StockQty = StockQty + ifnull((select sum(RecQty) from tblTrimRecDtl D where D.RecNo = @RecNo and D.TrimID = tblTrimMst.TrimId), 0)", P("@RecNo", recNo))
        End If
        Return recNo.ToString
    End Function

    ''' <summary>Table: the receipt with its order and vendor; Table1: its lines.</summary>
    Public Shared Function SH_OtherRecieptPrint(ByVal c As SoapCall) As Object
        Return New Rows(Db.Procedure("SH_OtherRecieptPrint", P("@RecNO", Val(c.Text("lngGrNo")))))
    End Function

    ' ---------------------------------------------------------------- general issues

    ''' <summary>
    ''' tblTrimIssueHdr and tblTrimIssueDtl of a general issue (Type G); the issued quantities
    ''' leave the items' stock. Answers the IssueNo.
    ''' </summary>
    Public Shared Function SaveTrimGeneralIssues(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "XmlDoc")
        Dim hdr = ds.Tables("tblTrimIssueHdr").Rows(0)
        Dim issueNo = Val(Field(hdr, "IssueNo")), issuesNo As Long
        If Field(hdr, "OpType") = "New" OrElse issueNo = 0 Then
            issueNo = NextNumber("tblTrimIssueHdr", "IssueNo", "")
            issuesNo = NextNumber("tblTrimIssueHdr", "IssuesNo", "Type = 'G'")
        Else
            issuesNo = Val(Db.Text(Scalar("select IssuesNo from tblTrimIssueHdr where IssueNo = @IssueNo", P("@IssueNo", issueNo))))
            RemoveIssue(issueNo)
        End If
        Insert("tblTrimIssueHdr", hdr, P("@IssueNo", issueNo, "@IssuesNo", issuesNo, "@Type", "G"))
        If ds.Tables.Contains("tblTrimIssueDtl") Then
            For Each r As DataRow In ds.Tables("tblTrimIssueDtl").Rows
                Insert("tblTrimIssueDtl", r, P("@IssueNo", issueNo))
            Next
        End If
        Db.Run("update tblTrimMst set StockQty = StockQty - ifnull((select sum(nQty) from tblTrimIssueDtl D where D.IssueNo = @IssueNo and D.TrimId = tblTrimMst.TrimId), 0)", P("@IssueNo", issueNo))
        Return issueNo.ToString
    End Function

    Private Shared Sub RemoveIssue(ByVal issueNo As Long)
        Db.Run("update tblTrimMst set StockQty = StockQty + ifnull((select sum(nQty) from tblTrimIssueDtl D where D.IssueNo = @IssueNo and D.TrimId = tblTrimMst.TrimId), 0);" &
               "delete from tblTrimIssueDtl where IssueNo = @IssueNo; delete from tblTrimIssueHdr where IssueNo = @IssueNo", P("@IssueNo", issueNo))
    End Sub

    ''' <summary>"" when deleted.</summary>
    Public Shared Function DeleteTrimIssue(ByVal c As SoapCall) As Object
        RemoveIssue(Val(c.Text("IssueNo")))
        Return ""
    End Function

    ''' <summary>
    ''' One row per line, each with the issue's header fields; a line issued in the item's own
    ''' unit (no Qty_UomId, the unit text saved empty) gives back the item's unit.
    ''' </summary>
    Public Shared Function RetTrimGeneralIssue(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(
            "select H.*, C.Company, G.AccName as UnitName, D.StyleNo, D.TrimId as TrimID, ifnull(T.ItemDesc, '') as ItemDesc, ifnull(T.ItemCode, '') as ItemCode, D.StylishId as STYLIShId, ifnull(S.StylishDesc, '') as STYLIShDesc, D.Ref1, D.Ref2, " &
            "ifnull(T.OpStock, 0) + ifnull(T.StockQty, 0) as StockQTy, D.nQty as nqty, ifnull(U.UOMCode, ifnull(T.Unit, D.Unit)) as UOMDesc, D.Qty_UomId " &
            "from tblTrimIssueHdr H join tblTrimIssueDtl D on D.IssueNo = H.IssueNo left join tblCompanyMst C on C.CompanyId = H.CompanyId " &
            "left join tblGenMst G on G.AccId = H.UnitId left join tblTrimMst T on T.TrimId = D.TrimId left join tblUOMMst U on U.UOMId = D.Qty_UomId left join tblStylishMst S on S.StylishId = D.StylishId " &
            "where H.IssueNo = @IssueNo order by D.SlNo", P("@IssueNo", Val(c.Text("IssueNo")))))
    End Function

    ''' <summary>The challan: kfabGenIssPrint.</summary>
    Public Shared Function FabGenIssuePrint(ByVal c As SoapCall) As Object
        Return New Rows(Db.Procedure("kfabGenIssPrint", P("@IssueNo", Val(c.Text("lngIssueNO")), "@Type", c.Text("Type"))))
    End Function

    ' ---------------------------------------------------------------- supplier PIs

    ''' <summary>
    ''' The PI header and its lines (the screens' unnamed tables, in that order); OpType New
    ''' numbers it, Edit rewrites it, Delete removes it. Answers the PIID; an error ends in "~".
    ''' </summary>
    Public Shared Function SupplierPISave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "XmlDoc")
        Dim hdr = ds.Tables(0).Rows(0)
        Dim id = Val(Field(hdr, "PIID")), no As Long, paid As Double
        Dim opType = Field(hdr, "Optype")
        If opType = "New" OrElse id = 0 Then
            id = NextNumber("TblSupplierPIHeader", "PIID", "")
            no = NextNumber("TblSupplierPIHeader", "PINO", "")
        Else
            Dim old = Db.Run("select PINO, PaidAmount from TblSupplierPIHeader where PIID = @Id", P("@Id", id)).Tables(0)
            If old.Rows.Count = 0 Then Return "No such PI~"
            no = CLng(old.Rows(0)(0)) : paid = CDbl(old.Rows(0)(1))
            If opType = "Delete" AndAlso paid > 0 Then Return "Payments are made against this PI; it cannot be deleted~"
            Db.Run("delete from TblSupplierPIDetail where PIID = @Id; delete from TblSupplierPIHeader where PIID = @Id", P("@Id", id))
        End If
        If opType = "Delete" Then Return id.ToString
        Insert("TblSupplierPIHeader", hdr, P("@PIID", id, "@PINO", no, "@PaidAmount", paid))
        If ds.Tables.Count > 1 Then
            For Each r As DataRow In ds.Tables(1).Rows
                Insert("TblSupplierPIDetail", r, P("@PIID", id))
            Next
        End If
        Return id.ToString
    End Function

    ''' <summary>
    ''' The payment header and its lines; each PI's PaidAmount follows what its payments pay.
    ''' Answers the PaymentID; an error ends in "~".
    ''' </summary>
    Public Shared Function SupplierPIPaymentSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "XmlDoc")
        Dim hdr = ds.Tables(0).Rows(0)
        Dim id = Val(Field(hdr, "PaymentID")), no As Long
        Dim opType = Field(hdr, "Optype")
        If opType = "New" OrElse id = 0 Then
            id = NextNumber("TblSupplierPIPaymentHeader", "PaymentID", "")
            no = NextNumber("TblSupplierPIPaymentHeader", "PaymentNO", "")
        Else
            no = Val(Db.Text(Scalar("select PaymentNO from TblSupplierPIPaymentHeader where PaymentID = @Id", P("@Id", id))))
            Db.Run("delete from TblSupplierPIPaymentDetail where PaymentID = @Id; delete from TblSupplierPIPaymentHeader where PaymentID = @Id", P("@Id", id))
        End If
        If opType <> "Delete" Then
            Insert("TblSupplierPIPaymentHeader", hdr, P("@PaymentID", id, "@PaymentNO", no))
            If ds.Tables.Count > 1 Then
                For Each r As DataRow In ds.Tables(1).Rows
                    Insert("TblSupplierPIPaymentDetail", r, P("@PaymentID", id))
                Next
            End If
        End If
        Db.Run("update TblSupplierPIHeader set PaidAmount = ifnull((select sum(PayNow) from TblSupplierPIPaymentDetail D where D.PIID = TblSupplierPIHeader.PIID), 0)", Nothing)
        Return id.ToString
    End Function

    ' ---------------------------------------------------------------- trim purchase orders

    ''' <summary>
    ''' A trim purchase order (tblTrimPurchaseHdr, its lines and addresses), its attachments when
    ''' the screen sends them (tbldocattach and its files, tbldocattachDtl) and, when the screen
    ''' saves its terms as a new template, that template. Answers the Trim_Po_Id.
    ''' </summary>
    Public Shared Function Trims_HeaderAndDetail_Save(ByVal c As SoapCall) As Object
        Dim ds = c.DataSetArg("GetDS")
        Dim opType = c.Text("OpType")
        Dim hdr = ds.Tables("tblTrimPurchaseHdr").Rows(0)
        Dim id = Val(Field(hdr, "Trim_Po_Id")), no As String
        Dim attach = Val(Db.Text(Scalar("select DocAttachId from tblTrimPurchaseHdr where Trim_Po_Id = @Id", P("@Id", id))))
        If opType = "New" OrElse id = 0 Then
            id = NextNumber("tblTrimPurchaseHdr", "Trim_Po_Id", "")
            no = id.ToString
        Else
            no = Db.Text(Scalar("select Trim_Pono from tblTrimPurchaseHdr where Trim_Po_Id = @Id", P("@Id", id)))
            Db.Run("delete from tblTrimPurchaseDtl where Trim_Po_Id = @Id; delete from tblDeliveryAddress where Trim_Po_Id = @Id; delete from tblTrimPurchaseHdr where Trim_Po_Id = @Id", P("@Id", id))
        End If
        If opType = "Delete" OrElse ds.Tables.Contains("tbldocattachDtl") Then
            Db.Run("delete from tbldocattachDtl where DocAttachId = @Attach; delete from tbldocattach where DocAttachId = @Attach", P("@Attach", attach))
        End If
        If opType = "Delete" Then Return id.ToString
        ' An order saved without its attachments keeps those it had.
        If ds.Tables.Contains("tbldocattachDtl") Then
            If attach = 0 Then attach = NextNumber("tbldocattach", "DocAttachId", "")
            Insert("tbldocattach", ds.Tables("tbldocattach").Rows(0), P("@DocAttachId", attach, "@Trim_Po_Id", id))
            For Each r As DataRow In ds.Tables("tbldocattachDtl").Rows
                Insert("tbldocattachDtl", r, P("@DocAttachId", attach))
            Next
        End If
        Dim template = Val(Field(hdr, "Terms_Template_Id"))
        Dim terms = ds.Tables("tblTermsTemplate")
        If terms IsNot Nothing AndAlso terms.Rows.Count > 0 AndAlso Val(Field(terms.Rows(0), "Terms_Template_Id")) = 0 AndAlso Field(terms.Rows(0), "Terms_TemplateName") <> "" Then
            template = SaveNumbered(ds, "tblTermsTemplate", "tblTermsTemplateDtl", "Terms_Template_Id", "Terms_Template_Detail_Id")
        End If
        Insert("tblTrimPurchaseHdr", hdr, P("@Trim_Po_Id", id, "@Trim_Pono", no, "@Terms_Template_Id", template, "@DocAttachId", attach))
        For Each r As DataRow In ds.Tables("tblTrimPurchaseDtl").Rows
            Insert("tblTrimPurchaseDtl", r, P("@Trim_Po_Id", id, "@Trim_PoDetail_Id", NextNumber("tblTrimPurchaseDtl", "Trim_PoDetail_Id", "")))
        Next
        For Each r As DataRow In ds.Tables("tblDeliveryAddress").Rows
            Insert("tblDeliveryAddress", r, P("@Trim_Po_Id", id, "@Delivery_Address_Id", NextNumber("tblDeliveryAddress", "Delivery_Address_Id", "")))
        Next
        Return id.ToString
    End Function

    ''' <summary>
    ''' A header table and its detail table (the first two of the DataSet) under a new number in
    ''' the column MaxIDColName; answers that number.
    ''' </summary>
    Public Shared Function HeaderAndDetail_Save(ByVal c As SoapCall) As Object
        Dim ds = c.DataSetArg("GetDS")
        Dim key = c.Text("MaxIDColName")
        Dim detailKey = ds.Tables(1).Columns.Cast(Of DataColumn).Select(Function(col) col.ColumnName).FirstOrDefault(Function(n) n <> key AndAlso n.EndsWith("_Id", StringComparison.OrdinalIgnoreCase))
        Return SaveNumbered(ds, ds.Tables(0).TableName, ds.Tables(1).TableName, key, detailKey).ToString
    End Function

    Private Shared Function SaveNumbered(ByVal ds As DataSet, ByVal hdrName As String, ByVal dtlName As String, ByVal key As String, ByVal detailKey As String) As Long
        Dim id = NextNumber(hdrName, key, "")
        Insert(hdrName, ds.Tables(hdrName).Rows(0), P("@" & key, id))
        For Each r As DataRow In ds.Tables(dtlName).Rows
            Dim values = P("@" & key, id)
            If detailKey IsNot Nothing Then values("@" & detailKey) = NextNumber(dtlName, detailKey, "")
            Insert(dtlName, r, values)
        Next
        Return id
    End Function

    ' ---------------------------------------------------------------- trim receipts

    Const TrimRecLinesSql As String =
        "select D.TrimId as TrimID, ifnull(T.ItemCode, '') as ItemCode, ifnull(T.ItemDesc, '') as ItemDesc, D.Unit, D.POSLNo as POSLNO, " &
        "D.nQty as POQty, ifnull(H.OrderID, 0) as OrderID, D.SPNO, D.StyleNo as Style, D.StylishId as Stylish, D.Ref1, D.Ref2, " &
        "ifnull(T.StockReq, '') as StockReq, 0 as QcPass, 0 as RetQty, 0 as AlrecMtr, " &
        "ifnull((select sum(R.RecQty) from tblTrimRecDtl R where R.PONo = D.PoNo and R.POSLNo = D.POSLNo and R.RecNo <> @RecNo), 0) as ALRecQty, "

    ''' <summary>The lines of an order still to receive (Withallow: the allowance % over the order).</summary>
    Public Shared Function TrimRecNew(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TrimRecLinesSql & "0 as Recnow, 0 as RecsLNo, 0 as ActQty, " &
            "D.nQty * (1 + @Allow / 100.0) - ifnull((select sum(R.RecQty) from tblTrimRecDtl R where R.PONo = D.PoNo and R.POSLNo = D.POSLNo), 0) as BalQty " &
            "from tblTrimPurDtl D join tblTrimPurHdr H on H.PoNo = D.PoNo left join tblTrimMst T on T.TrimId = D.TrimId " &
            "where D.PoNo = @PoNo order by D.POSLNo", P("@PoNo", Val(c.Text("lngPONO")), "@Allow", Val(c.Text("Withallow")), "@RecNo", 0)))
    End Function

    ''' <summary>The lines of receipt lngRecNo with what their order still lacks beside it.</summary>
    Public Shared Function TrimRecEdit(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TrimRecLinesSql & "R0.RecQty as Recnow, R0.RecSLNO as RecsLNo, R0.ActQty, " &
            "D.nQty - ifnull((select sum(R.RecQty) from tblTrimRecDtl R where R.PONo = D.PoNo and R.POSLNo = D.POSLNo and R.RecNo <> @RecNo), 0) as BalQty " &
            "from tblTrimRecDtl R0 join tblTrimPurDtl D on D.PoNo = R0.PONo and D.POSLNo = R0.POSLNo join tblTrimPurHdr H on H.PoNo = D.PoNo " &
            "left join tblTrimMst T on T.TrimId = D.TrimId where R0.RecNo = @RecNo order by R0.RecSLNO", P("@RecNo", Val(c.Text("lngRecNo")))))
    End Function

    ''' <summary>tblTrimRecHdr and tblTrimRecDtl as sent; answers the RecNo.</summary>
    Public Shared Function kTrimRecSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        Return SaveReceipt(ds, "tblTrimRecHdr", "tblTrimRecDtl", Field(ds.Tables("tblTrimRecHdr").Rows(0), "RecType"))
    End Function

    ''' <summary>"" when the receipt is deleted (its quantities leave the stock).</summary>
    Public Shared Function DeleteReceipt(ByVal c As SoapCall) As Object
        Dim recNo = P("@RecNo", Val(c.Text("lngRecNo")))
        Db.Run("update tblTrimMst set StockQty = StockQty - ifnull((select sum(RecQty) from tblTrimRecDtl D where D.RecNo = @RecNo and D.TrimID = tblTrimMst.TrimId), 0);" &
               "delete from tblTrimRecDtl where RecNo = @RecNo; delete from tblTrimRecHdr where RecNo = @RecNo", recNo)
        Return ""
    End Function

    ''' <summary>The goods receipt note: the other receipt print's receipt and lines.</summary>
    Public Shared Function FabGenRecPrint(ByVal c As SoapCall) As Object
        Return New Rows(Db.Procedure("SH_OtherRecieptPrint", P("@RecNO", Val(c.Text("lngGrNO")))))
    End Function

    ' ---------------------------------------------------------------- trim QC

    Const TrimQcLinesSql As String =
        "select R.RecSLNO, R.POSLNo as POSLNO, R.TrimID, ifnull(T.ItemCode, '') as ItemCode, ifnull(T.ItemDesc, '') as ItemDesc, R.Unit, " &
        "ifnull(D.nQty, 0) as OrdQty, R.RecQty as TotQty, R.RecQty as ACtQty, ifnull(D.SPNO, 0) as Spno, ifnull(D.StyleNo, '') as Style, " &
        "'' as Stylish, ifnull(D.StylishId, 0) as StylishId, ifnull(D.Ref1, '') as Ref1, ifnull(D.Ref2, '') as Ref2, ifnull(T.StockReq, '') as StockReq, '' as Purpose, " &
        "ifnull((select sum(Q.QcQty) from tblTrimQcDtl Q join tblTrimQcHdr QH on QH.QcNo = Q.QcNo where QH.RecNo = R.RecNo and Q.RecSLNO = R.RecSLNO and Q.QcNo <> @QcNo), 0) as AlQCPass, "

    ''' <summary>The lines of receipt lngRecNO still to pass QC.</summary>
    Public Shared Function TrimQcNew(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TrimQcLinesSql & "0 as QcslNo, 0 as NowQc, 0 as Reject, 0 as Damage, 0 as ExcessQty, 0 as ActQcQty, 0 as ActRejQty, 0 as ActExcessQty, " &
            "R.RecQty - ifnull((select sum(Q.QcQty) from tblTrimQcDtl Q join tblTrimQcHdr QH on QH.QcNo = Q.QcNo where QH.RecNo = R.RecNo and Q.RecSLNO = R.RecSLNO), 0) as BalQty " &
            "from tblTrimRecDtl R left join tblTrimPurDtl D on D.PoNo = R.PONo and D.POSLNo = R.POSLNo left join tblTrimMst T on T.TrimId = R.TrimID " &
            "where R.RecNo = @RecNo order by R.RecSLNO", P("@RecNo", Val(c.Text("lngRecNO")), "@QcNo", 0)))
    End Function

    ''' <summary>The lines of QC pass lngQcNO.</summary>
    Public Shared Function TrimQcEdit(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TrimQcLinesSql & "Q0.SLNo as QcslNo, Q0.QcQty as NowQc, Q0.Reject, Q0.Shortage as Damage, Q0.ExcessQty, Q0.ActQty as ActQcQty, Q0.ActRejQty, Q0.ActExcessQty, " &
            "R.RecQty - ifnull((select sum(Q.QcQty) from tblTrimQcDtl Q join tblTrimQcHdr QH on QH.QcNo = Q.QcNo where QH.RecNo = R.RecNo and Q.RecSLNO = R.RecSLNO and Q.QcNo <> @QcNo), 0) as BalQty " &
            "from tblTrimQcDtl Q0 join tblTrimQcHdr H0 on H0.QcNo = Q0.QcNo join tblTrimRecDtl R on R.RecNo = H0.RecNo and R.RecSLNO = Q0.RecSLNO " &
            "left join tblTrimPurDtl D on D.PoNo = R.PONo and D.POSLNo = R.POSLNo left join tblTrimMst T on T.TrimId = R.TrimID " &
            "where Q0.QcNo = @QcNo order by Q0.SLNo", P("@QcNo", Val(c.Text("lngQcNO")))))
    End Function

    ''' <summary>tblTrimQcHdr and tblTrimQcDtl as sent; answers the QcNo.</summary>
    Public Shared Function kTrimQcSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        Dim hdr = ds.Tables("tblTrimQcHdr").Rows(0)
        Dim qcNo = Val(Field(hdr, "QcNo")), qcsNo As Long
        If Field(hdr, "Optype") = "New" OrElse qcNo = 0 Then
            qcNo = NextNumber("tblTrimQcHdr", "QcNo", "")
            qcsNo = NextNumber("tblTrimQcHdr", "QcSNo", "")
        Else
            qcsNo = Val(Db.Text(Scalar("select QcSNo from tblTrimQcHdr where QcNo = @QcNo", P("@QcNo", qcNo))))
            Db.Run("delete from tblTrimQcDtl where QcNo = @QcNo; delete from tblTrimQcHdr where QcNo = @QcNo", P("@QcNo", qcNo))
        End If
        If Field(hdr, "Optype") = "Delete" Then Return qcNo.ToString
        Insert("tblTrimQcHdr", hdr, P("@QcNo", qcNo, "@QcSNo", qcsNo))
        If ds.Tables.Contains("tblTrimQcDtl") Then
            For Each r As DataRow In ds.Tables("tblTrimQcDtl").Rows
                Insert("tblTrimQcDtl", r, P("@QcNo", qcNo))
            Next
        End If
        Return qcNo.ToString
    End Function

    ''' <summary>"" when the QC pass is deleted.</summary>
    Public Shared Function DeleteQc(ByVal c As SoapCall) As Object
        Db.Run("delete from tblTrimQcDtl where QcNo = @QcNo; delete from tblTrimQcHdr where QcNo = @QcNo", P("@QcNo", Val(c.Text("lngQCNo"))))
        Return ""
    End Function

    Const TrimQcPrintSql As String =
        "select H.QcSNo as QcNo, strftime('%d/%m/%Y', H.QcDt) as QcDt, R.RecSNo as RecNo, strftime('%d/%m/%Y', R.RecDt) as RecDt, R.DCNO, " &
        "ifnull(G.AccName, '') as Vendor, ifnull(C.Company, '') as Company, H.Remarks from tblTrimQcHdr H join tblTrimRecHdr R on R.RecNo = H.RecNo " &
        "left join tblTrimPurHdr P on P.PoNo = R.PONo left join tblGenMst G on G.AccId = P.VendorID left join tblCompanyMst C on C.CompanyId = P.CompanyID where H.QcNo = @QcNo;" &
        "select ifnull(T.ItemCode, R.TrimID) as Item, ifnull(T.ItemDesc, '') as Description, Q.QcQty as Passed, Q.Reject, Q.ExcessQty as Excess, Q.Unit " &
        "from tblTrimQcDtl Q join tblTrimQcHdr H on H.QcNo = Q.QcNo join tblTrimRecDtl R on R.RecNo = H.RecNo and R.RecSLNO = Q.RecSLNO " &
        "left join tblTrimMst T on T.TrimId = R.TrimID where Q.QcNo = @QcNo order by Q.SLNo;"

    ''' <summary>The QC pass: Table its receipt and vendor, Table1 its lines.</summary>
    Public Shared Function TrimQcPrint(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TrimQcPrintSql, P("@QcNo", Val(c.Text("lngQcNo")))))
    End Function

    Public Shared Function FabGenQcPrint(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(TrimQcPrintSql, P("@QcNo", Val(c.Text("lngQcNo")))))
    End Function

    ' ---------------------------------------------------------------- LC requests

    ''' <summary>
    ''' tblLCRequestHdr and tblLCRequestDtl; OpType New numbers the request, Edit rewrites it,
    ''' Delete removes it; its orders' LCRequestStatus follows. Answers the LCRequestID.
    ''' </summary>
    Public Shared Function LCRequestSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        Dim hdr = ds.Tables("tblLCRequestHdr").Rows(0)
        Dim id = Val(FieldText(hdr, "LCRequestID"))
        Dim opType = FieldText(hdr, "OpType")
        If opType = "New" OrElse id = 0 Then
            id = NextNumber("tblLCRequestHdr", "LCRequestID", "")
        Else
            Db.Run("update tblOrderDtl set LCRequestStatus = 'N' where OrderId in (select OrderId from tblLCRequestDtl where LCRequestID = @Id);" &
                   "delete from tblLCRequestDtl where LCRequestID = @Id; delete from tblLCRequestHdr where LCRequestID = @Id", P("@Id", id))
        End If
        If opType = "Delete" Then Return id.ToString
        Insert("tblLCRequestHdr", hdr, P("@LCRequestID", id))
        If ds.Tables.Contains("tblLCRequestDtl") Then
            For Each r As DataRow In ds.Tables("tblLCRequestDtl").Rows
                Dim detailId = Val(FieldText(r, "LCRequestDetailID"))
                If detailId = 0 Then detailId = NextNumber("tblLCRequestDtl", "LCRequestDetailID", "")
                Insert("tblLCRequestDtl", r, P("@LCRequestID", id, "@LCRequestDetailID", detailId))
            Next
            ' An order on a request is no longer offered to another (the order lookup asks LCRequestStatus 'N').
            Db.Run("update tblOrderDtl set LCRequestStatus = 'Y' where OrderId in (select OrderId from tblLCRequestDtl where LCRequestID = @Id)", P("@Id", id))
        End If
        Return id.ToString
    End Function

    Const LCHeaderSql As String =
        "select H.*, ifnull(B.Buyer, '') as Buyer, ifnull(F.AccName, '') as FACTORYNAME, ifnull(K.AccName, '') as BANKNAME, " &
        "ifnull(BB.AccName, '') as BuyerBANKNAME, H.BuyerBankId as BuyerBANKID, C.Company " &
        "from tblLCRequestHdr H left join tblBuyerMst B on B.BuyerId = H.BuyerId left join tblGenMst F on F.AccId = H.FactoryId " &
        "left join tblGenMst K on K.AccId = H.BankId left join tblGenMst BB on BB.AccId = H.BuyerBankId " &
        "left join tblCompanyMst C on C.CompanyId = H.CompanyId where H.LCRequestID = @Id;"

    Const LCLinesSql As String =
        "select D.*, ifnull(B.Buyer, '') as Buyer, H.BuyerId, ifnull(O.IPONO, '') as Ipono, ifnull(O.Style, '') as StyleNo, " &
        "ifnull(O.OrderNo, '') as Orderno, ifnull(O.ModelNo, '') as ModelNo, ifnull(O.ArtNo, '') as ArtNo, ifnull(O.Curr, H.Currency) as Curr, H.Currency as Factory_Curr " &
        "from tblLCRequestDtl D join tblLCRequestHdr H on H.LCRequestID = D.LCRequestID left join tblBuyerMst B on B.BuyerId = H.BuyerId " &
        "left join tblOrderDtl O on O.OrderId = D.OrderId where D.LCRequestID = @Id order by D.Slno;"

    ''' <summary>Table: the request; Table1: its orders.</summary>
    Public Shared Function LCRequestRetrive(ByVal c As SoapCall) As Object
        Return Db.Run(LCHeaderSql & LCLinesSql, P("@Id", Val(c.Text("lngLcRequestNo"))))
    End Function

    ''' <summary>One table: the request's orders, each with the request's header fields.</summary>
    Public Shared Function LCRequestPrint(ByVal c As SoapCall) As Object
        Return Db.Run(LCLinesSql.Replace("select D.*,", "select H.*, D.GoodsDescription, D.Dest, D.ModeofShipment, D.FOB, D.FactoryFOB, D.OrderQty, D.Amount, D.FactoryAmount, D.Slno,"),
                      P("@Id", Val(c.Text("lngLcRequestNo"))))
    End Function

    ''' <summary>
    ''' Table: the request's orders with the request's payment and ship date and each order's
    ''' factory value, buyer value and profit; Table1: those three summed (the prints' totals).
    ''' </summary>
    Public Shared Function LCRequestOrderPrint(ByVal c As SoapCall) As Object
        Return Db.Run(LCLinesSql.Replace("select D.*,", "select D.*, H.Payment, H.ShipDate, H.LCValue, D.FactoryAmount as FactoryValue, D.Amount as BuyerValue, D.Amount - D.FactoryAmount as ProfitValue,") &
                      "select ifnull(sum(FactoryAmount), 0) as FactoryValue, ifnull(sum(Amount), 0) as BuyerValue, ifnull(sum(Amount - FactoryAmount), 0) as ProfitValue from tblLCRequestDtl where LCRequestID = @Id;",
                      P("@Id", Val(c.Text("lngLcRequestNo"))))
    End Function

    ' ---------------------------------------------------------------- helpers

    Private Shared Function FieldText(ByVal r As DataRow, ByVal name As String) As String
        If Not r.Table.Columns.Contains(name) Then Return ""
        Return Db.Text(r(name)).Trim
    End Function

    Private Shared Function P(ByVal ParamArray nameValues() As Object) As Dictionary(Of String, Object)
        Dim d As New Dictionary(Of String, Object)
        For i = 0 To nameValues.Length - 2 Step 2
            d(CStr(nameValues(i))) = nameValues(i + 1)
        Next
        Return d
    End Function

    Private Shared Function Scalar(ByVal sql As String, ByVal parameters As Dictionary(Of String, Object)) As Object
        Dim t = Db.Run(sql, parameters).Tables(0)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Private Shared Function NextNumber(ByVal table As String, ByVal column As String, ByVal where As String, Optional ByVal parameters As Dictionary(Of String, Object) = Nothing) As Long
        Return CLng(Scalar("select ifnull(max(" & column & "), 0) + 1 from " & table & If(where = "", "", " where " & where), parameters))
    End Function

    ''' <summary>
    ''' Writes a sent row into the table: the columns that the table has, the given values over
    ''' the row's, and dates sent as yyyymmdd kept as yyyy-mm-dd.
    ''' </summary>
    Private Shared Sub Insert(ByVal table As String, ByVal row As DataRow, ByVal values As Dictionary(Of String, Object))
        Dim names As New List(Of String), all As New Dictionary(Of String, Object)
        For Each col As DataRow In Db.Run("pragma table_info(" & table & ")", Nothing).Tables(0).Rows
            Dim name = CStr(col("name")), value As Object = Nothing
            Dim given = values.Keys.FirstOrDefault(Function(k) String.Equals(k, "@" & name, StringComparison.OrdinalIgnoreCase))
            If given IsNot Nothing Then
                value = values(given)
            Else
                Dim sent = row.Table.Columns.Cast(Of DataColumn).FirstOrDefault(Function(k) String.Equals(k.ColumnName, name, StringComparison.OrdinalIgnoreCase))
                If sent Is Nothing OrElse IsDBNull(row(sent)) Then Continue For
                value = row(sent)
                If TypeOf value Is String AndAlso Regex.IsMatch(CStr(value), "^\d{8}$") AndAlso Regex.IsMatch(name, "(Dt|Date|Needed|^ETA|^ETD|^PaidOn)$", RegexOptions.IgnoreCase) Then
                    value = CStr(value).Substring(0, 4) & "-" & CStr(value).Substring(4, 2) & "-" & CStr(value).Substring(6, 2)
                End If
            End If
            names.Add(name)
            all("@p" & all.Count) = value
        Next
        Db.Run("insert into " & table & " (" & String.Join(",", names) & ") values (" & String.Join(",", all.Keys) & ")", all)
    End Sub

End Class
