' Server stand-in operations of the sampling and sample inventory screens: the sample
' (frmSample), its cut slip (frmCutSlips) and dispatch (frmDispatch), the fabric goods receipt
' (SamFabricReceipt) and delivery notes (SamFabricIssue), their prints and pictures. A save takes
' the screen's DataSet (its tables named as the database's, OpType in each row), a retrieve
' answers the tables the screen reads; the reports run db/procedures.
Imports System.Globalization

Partial Public Class Operations

    Public Shared Function kSampleSave(ByVal c As SoapCall) As Object
        Dim photo = c.Text("Photo")
        Dim ds = XmlArg(c, "xmlDoc")
        ' The screen sends the sample's number as SampsNo; tblSampleHdr keeps it as SamplesNo.
        ds.Tables(0).Columns("SampsNo").ColumnName = "SamplesNo"
        Return SaveDocument(ds, "SampNo", "SamplesNo", {"tblSampleAssort", "tblSampleFabricDtl", "tblSampleTrims", "tblProdProcess", "tblAPP"},
                            Sub(id) If photo <> "" Then Db.Run("update tblSampleHdr set SampPic = @Pic where SampNo = @Id", Values("@Pic", Convert.FromBase64String(photo), "@Id", id)))
    End Function

    Public Shared Function kSampleCutSlipSave(ByVal c As SoapCall) As Object
        Return SaveDocument(XmlArg(c, "xmlDoc"), "SCutSlipId", "SCutSlipNo", {"tblSample_CutSlipFabricDtl", "TblSample_CutSlipAssortDtl"})
    End Function

    Public Shared Function kSampleDispatchSave(ByVal c As SoapCall) As Object
        Return SaveDocument(XmlArg(c, "xmlDoc"), "DispatchId", "DispatchNo", {"tblSample_DispatchDtl"})
    End Function

    ''' <summary>
    ''' The receipt's id (FabRecid), under which FabricImageSave keeps the swatches.
    ''' </summary>
    Public Shared Function FabricReceiptSave(ByVal c As SoapCall) As Object
        Return SaveDocument(XmlArg(c, "xmlDoc"), "FabRecid", "Grn_no", {"tblFabricRecDtl"}, Nothing, True)
    End Function

    ''' <summary>
    ''' The delivery note's id; each received line keeps what is issued of it (updateIssQty).
    ''' </summary>
    Public Shared Function FabricIssueSave(ByVal c As SoapCall) As Object
        Dim result = SaveDocument(XmlArg(c, "xmlDoc"), "FabricIssue_id", "Gdn_no", {"tblFabricIssueDtl"}, Nothing, True)
        Db.Run("update tblFabricRecDtl set updateIssQty = ifnull((select sum(Issue_Qty) from tblFabricIssueDtl where FabRecDtlId = tblFabricRecDtl.FabRecDtlid), 0)", Nothing)
        Return result
    End Function

    Public Shared Function FabricImageSave(ByVal c As SoapCall) As Object
        Return Statement(Function() Db.Run("update tblFabricRecDtl set SwatImage = @Image where FabRecid = @Id and Sno = @Sno",
                                           Values("@Image", Convert.FromBase64String(c.Text("swatimage")), "@Id", Val(c.Text("FabRecid")), "@Sno", Val(c.Text("Sno")))))
    End Function

    ''' <summary>
    ''' recdtlId is the receipt (FabRecid) and Sno its line, as SamFabricReceipt asks; the GDN
    ''' asks by the roll's barcode, which it holds in the same place.
    ''' </summary>
    Public Shared Function SwatchImageRetrive(ByVal c As SoapCall) As Object
        Return Db.Run("select SwatImage from tblFabricRecDtl where (FabRecid = @Id and Sno = @Sno) or (Fbarcode = @Code and @Code <> '0') order by FabRecid = @Id desc limit 1",
                      Values("@Id", Val(c.Text("recdtlId")), "@Sno", Val(c.Text("Sno")), "@Code", c.Text("recdtlId")))
    End Function

    Public Shared Function KSamplePhotoRetrieve(ByVal c As SoapCall) As Object
        Return Db.Run("select SampPic from tblSampleHdr where SampNo = @Id and SampPic is not null", Values("@Id", Val(c.Text("lngSampleNo"))))
    End Function

    ''' <summary>
    ''' The Sample Viewer's picture row: a new one gets the next MARKING_IMAGE_ID, a known one is
    ''' replaced; answers that id.
    ''' </summary>
    Public Shared Function BSamplePictureSave(ByVal c As SoapCall) As Object
        Dim r = XmlArg(c, "xmlDoc").Tables(0).Rows(0)
        Dim id = CLng(Val(r("MARKING_IMAGE_ID").ToString))
        If id = 0 Then id = CLng(Db.Run("select ifnull(max(MARKING_IMAGE_ID), 0) + 1 from ORDER_IMAGE_MARK", Nothing).Tables(0).Rows(0)(0))
        r("MARKING_IMAGE_ID") = id
        Db.Run("delete from ORDER_IMAGE_MARK where MARKING_IMAGE_ID = @Id", Values("@Id", id))
        Insert("ORDER_IMAGE_MARK", r)
        Return id.ToString
    End Function

    ''' <summary>
    ''' Sample Requisition print (frmReq): the sample with its names, then its sizes in their order.
    ''' </summary>
    Public Shared Function SampleCrystalPrint(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select H.SampNo, H.SamplesNo, strftime('%d/%m/%Y', H.SampDate) as SampDate, H.Style, H.Quantity, ifnull(B.Buyer, '') as Buyer, " &
            "ifnull(G.Garment, '') as Garment from tblSampleHdr H left join tblBuyerMst B on B.BuyerId = H.BuyerID left join tblGarmentMst G on G.GarmentId = H.GarmentID where H.SampNo = @Id;" &
            "select Asize as Size from tblSampleAssort where SampNo = @Id group by Asize order by min(cast(SizeSlno as integer))", Values("@Id", Val(c.Text("lngSampNo")))))
    End Function

    Public Shared Function BSampleImage(ByVal c As SoapCall) As Object
        Return Db.Run("select SampPic from tblSampleHdr where SampNo = @Id and SampPic is not null", Values("@Id", Val(c.Text("SampNo"))))
    End Function

    ''' <summary>
    ''' The trims of an order's trim specification (tblTrimSpec), which a sample for the order takes.
    ''' </summary>
    Public Shared Function bTrimSpecRetFormSampleReq(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run("select T.TrimId as TrimID, ifnull(M.ItemCode, T.ItemDesc) as ItemCode, T.Garment_ColorId, ifnull(K.ColorDesc, T.Color) as Garment, T.Cons, " &
            "T.Cons_UOMId as UOMId, ifnull(U.UOMCode, '') as UomCode, T.Allow, T.StylishId, ifnull(Y.StylishDesc, '') as StylishDesc, T.Source as source, T.Remarks " &
            "from tblTrimSpec T left join tblTrimMst M on M.TrimId = T.TrimId left join tblColorMst K on K.ColorId = T.Garment_ColorId " &
            "left join tblUOMMst U on U.UOMId = T.Cons_UOMId left join tblStylishMst Y on Y.StylishId = T.StylishId where T.Ipono = @Ipono order by T.Slno", Values("@Ipono", Val(c.Text("lngIpono")))))
    End Function

    Public Shared Function SampleCutSlipTranRetrieve(ByVal c As SoapCall) As Object
        Dim id = Values("@Id", Val(c.Text("lngSampCutSlipId")))
        Return Named(id, "SampleCutSlipFabric", "select SFabId, Brcode, FabricType, FabricQuaility, FabricComposition, GSM, Width, Color, HOD from tblSample_CutSlipFabricDtl where SCutSlipId = @Id",
                     "tblSampleCutSlipAssort", "select SAssortDtlId, SColorID, Colour, Size, Qty, Abarcode from TblSample_CutSlipAssortDtl where SCutSlipId = @Id order by SAssortDtlId")
    End Function

    Public Shared Function SampleDispatchTranRetrieve(ByVal c As SoapCall) As Object
        Return Named(Values("@Id", Val(c.Text("lngSampDispatchId"))), "SampleDispatchGarment",
                     "select SAssortDtlId, GBarCode, Colour, Size, TotalQty, BalanceQty, IssueQty from tblSample_DispatchDtl where DispatchId = @Id")
    End Function

    Public Shared Function SampleTranRetrieve(ByVal c As SoapCall) As Object
        Return Named(Values("@Id", Val(c.Text("lngSampNo"))),
            "SampleHeader", "select H.SampNo, H.SamplesNo, H.BuyerID, H.GarmentID, H.SeasonId, H.SuppId, H.UOMId as UomId, H.UserID as UserId, H.DivId, H.Quantity, H.Style, H.ArtNo, " &
                "H.OrderNo, H.SampleType, H.Type, H.Instructions, H.Purpose, H.PatternType, H.WashDesc, H.Fabric, H.PackingIns, H.Reference, H.ModelNo, H.MFinished, H.AmendHis, H.SampleSize, " &
                "H.FabricOrigin, H.EmbroideryDesc, H.PrintDesc, H.OrigSampleReq, H.WITHGSP, H.Approved, ifnull(H.DelReqDate, '1900-01-01') as DelReqDate, substr(H.ReqTime, 1, 5) as ReqTime, " &
                "ifnull(H.CadRcdDate, '1900-01-01') as CadRcdDate, ifnull(strftime('%d/%m/%Y', H.OriginalSampleReceiptDate), '') as OriginalSampleReceiptDate, " &
                "ifnull(strftime('%d/%m/%Y', H.FabricRcdTargetDate), '') as FabricRcdTargetDate, ifnull(strftime('%d/%m/%Y', H.FabricRcdDate), '') as FabricRcdDate, " &
                "ifnull(strftime('%d/%m/%Y', H.SampleSendingDate), '') as SampleSendingDate, H.CompID as CompanyID, ifnull(C.Company,'') as Company, ifnull(B.Buyer,'') as Buyer, ifnull(G.Garment,'') as Garment, ifnull(S.Season,'') as Season, " &
                "ifnull(U.AccName,'') as UnitName, ifnull(M.UOMDesc,'') as UomDesc, ifnull(R.UserName,'') as UserName, ifnull(D.Division,'') as Division " &
                "from tblSampleHdr H left join tblCompanyMst C on C.CompanyId = H.CompID left join tblBuyerMst B on B.BuyerId = H.BuyerID left join tblGarmentMst G on G.GarmentId = H.GarmentID " &
                "left join tblSeasonMst S on S.SeasonId = H.SeasonID left join tblGenMst U on U.AccId = H.SuppId left join tblUOMMst M on M.UOMId = H.UOMId " &
                "left join tblUserMst R on R.UserId = H.UserID left join tblDivMst D on D.DivId = H.DivId where H.SampNo = @Id",
            "SampleSize", "select Asize as ASize from tblSampleAssort where SampNo = @Id group by Asize order by min(cast(SizeSlno as integer))",
            "SampleColor", "select Colour, ColorId, OrdQty from tblSampleAssort where SampNo = @Id order by cast(ColorSlno as integer), cast(SizeSlno as integer)",
            "SampleFabric", "select F.*, ifnull(A.AccName,'') as AccName, ifnull(K.ColorDesc,'') as ColorDesc, ifnull(M.Content,'') as Composition, ifnull(M.GSM,'') as GSM, ifnull(M.ItemCode,'') as ItemCode, " &
                "ifnull(GC.ColorDesc,'') as Garment, ifnull(Y.StylishDesc,'') as StylishDesc, ifnull(U.UOMCode,'') as UOMCode from tblSampleFabricDtl F left join tblGenMst A on A.AccId = F.SuppId " &
                "left join tblColorMst K on K.ColorId = F.Fabric_ColorId left join tblColorMst GC on GC.ColorId = F.Garment_ColorId left join FabricMst M on M.FabId = F.FabID " &
                "left join tblStylishMst Y on Y.StylishId = F.StylishId left join tblUOMMst U on U.UOMId = F.UOMId where F.SampNo = @Id order by F.SLNo",
            "SampleTrims", "select T.*, ifnull(A.AccName,'') as AccName, ifnull(M.ItemCode,'') as ItemCode, ifnull(GC.ColorDesc,'') as Garment, ifnull(Y.StylishDesc,'') as StylishDesc, ifnull(U.UOMCode,'') as UomCode " &
                "from tblSampleTrims T left join tblGenMst A on A.AccId = T.suppId left join tblTrimMst M on M.TrimId = T.TrimID left join tblColorMst GC on GC.ColorId = T.Garment_ColorId " &
                "left join tblStylishMst Y on Y.StylishId = T.StylishId left join tblUOMMst U on U.UOMId = T.UOMId where T.SampNo = @Id order by T.TSLNO",
            "SampleProcess", "select P.ProdProcessID, ifnull(M.ProdName,'') as ProdName from tblProdProcess P left join tblProdProcessMst M on M.ProdProcessID = P.ProdProcessID where P.SampNo = @Id order by P.SLNo",
            "SampleApproval", "select AppDesc, strftime('%d/%m/%Y', ExpDt) as ExpDt from tblAPP where SampNo = @Id order by SLNO")
    End Function

    ''' <summary>
    ''' The GRN print: its receipt with the company's and the supplier's addresses, then its lines.
    ''' </summary>
    Public Shared Function FabricReceiptPrintRetrive(ByVal c As SoapCall) As Object
        Return Db.Run("select fh.Grn_no, strftime('%d/%m/%Y', fh.Grn_date) as GRNDate, fh.ChallanRef, strftime('%d/%m/%Y', fh.Receiveddate) as ChallanDate, fh.GatePass, fh.Remarks, " &
            "ifnull(U.UserName, '') as UserName, " & CompanyAddress & ", ifnull(A.AccName, '') as AccName, ifnull(A.Addr1, '') as SAdd1, ifnull(A.Addr2, '') as SAdd2, ifnull(A.Addr3, '') as SAdd3, " &
            "ifnull(A.Area, '') as SArea, ifnull(A.City, '') as SCity, ifnull(A.State, '') as SState, ifnull(A.Country, '') as SCountry, ifnull(A.Pincode, '') as SpinCode, ifnull(A.Tel, '') as STel, " &
            "ifnull(A.WebSite, '') as SwebSite, ifnull(A.AreaCode, '') as SAreaCode, ifnull(A.MailId, '') as SMailId " &
            "from tblFabricRecHdr fh left join tblCompanyMst C on C.CompanyId = fh.Company_id left join tblGenMst A on A.AccId = fh.SupplierId left join tblUserMst U on U.UserId = fh.Created_by where fh.FabRecid = @Id;" &
            "select fh.ChallanRef, fh.GatePass, fh.Grn_no, fd.AccName, ifnull(C.Company, '') as Company, fd.RecDate as Receiveddate, fd.GrnDate as Grn_date, fd.BuyerGrp, fd.Style, fd.Ipo_No, fd.Orderref, " &
            "fd.ModelRef, fd.HOD, fd.FabricType, fd.FabricType as FabricQuality, fd.GSM, fd.Width, fd.Color, fd.NoofRoll, fd.Qty_Received, fd.Rate, fd.Store_No, fd.Buyer, fd.BuyerGroupName, fd.Division, " &
            "fd.FabCompName as FabComp, fd.UOMDesc, fd.Season, fd.SampleType, fd.Remarks, fd.SwatImage, case when length(fd.SwatImage) > 10 then 'Y' else 'N' end as ImgChk " &
            "from FabricReceiptLines fd join tblFabricRecHdr fh on fh.FabRecid = fd.FabRecid left join tblCompanyMst C on C.CompanyId = fh.Company_id where fd.FabRecid = @Id order by fd.Sno",
            Values("@Id", Val(c.Text("recId"))))
    End Function

    ''' <summary>
    ''' The GDN print: its delivery note with the company's address, then its lines.
    ''' </summary>
    Public Shared Function FabricPrintRetrive(ByVal c As SoapCall) As Object
        Return Db.Run("select fih.Gdn_no, strftime('%d/%m/%Y', fih.Gdn_date) as Gdn_date, fih.Issue_to, fih.Remarks, ifnull(U.UserName, '') as UserName, " & CompanyAddress & " " &
            "from tblFabricIssueHdr fih left join tblCompanyMst C on C.CompanyId = fih.Company_id left join tblUserMst U on U.UserId = fih.Created_by where fih.FabricIssue_id = @Id;" &
            "select fid.Issue_To_Style, fid.Issue_To_Ipo, fid.Challan_Ref, fd.Style, fd.Ipo_No, fd.Orderref, fd.GSM, fd.Width, fd.Color, fid.Issue_Qty, fd.SampleType, fd.FabricType, " &
            "fd.FabricType as FabricQuality, fd.FabCompName as FabComp, fd.UOMDesc, fd.RecDate as Receiveddate, fd.Buyer, fd.SwatImage, case when length(fd.SwatImage) > 10 then 'Y' else 'N' end as ImgChk, fid.Remarks " &
            "from tblFabricIssueDtl fid join FabricReceiptLines fd on fd.FabRecDtlid = fid.FabRecDtlId where fid.FabricIssue_id = @Id order by fid.FabricIssueDtl_id",
            Values("@Id", Val(c.Text("recId"))))
    End Function

    Const CompanyAddress As String = "ifnull(C.Company, '') as Company, ifnull(C.Addr1, '') as CmAdd1, ifnull(C.Addr2, '') as cmAdd2, ifnull(C.Addr3, '') as cmAdd3, ifnull(C.Area, '') as cmArea, " &
        "ifnull(C.City, '') as cmCity, ifnull(C.State, '') as cmState, ifnull(C.Country, '') as cmCountry, ifnull(C.Pincode, '') as cmPincode, '' as cmTel, '' as cmMailId, '' as cmWebsite"

    ''' <summary>
    ''' Writes a document (a header and its detail tables): on New the header gets the next id and
    ''' number and every row the id; on Edit the rows kept under the id are replaced by the sent
    ''' ones; on Delete they are removed.
    ''' Answers the document's number (its id where byId), or "Error: ..." when the SQL fails.
    ''' </summary>
    Private Shared Function SaveDocument(ByVal ds As DataSet, ByVal idColumn As String, ByVal noColumn As String, ByVal details() As String,
                                         Optional ByVal saved As Action(Of Long) = Nothing, Optional ByVal byId As Boolean = False) As String
        Dim header = ds.Tables(0).Rows(0)
        Dim opType = header("OpType").ToString.Trim
        Dim id = CLng(Val(header(idColumn).ToString))
        Dim no = header(noColumn).ToString
        Try
            If opType = "New" Then
                Dim table = ds.Tables(0).TableName
                id = CLng(Db.Run("select ifnull(max(" & idColumn & "), 0) + 1 from " & table, Nothing).Tables(0).Rows(0)(0))
                no = Db.Run("select ifnull(max(cast(" & noColumn & " as integer)), 0) + 1 from " & table, Nothing).Tables(0).Rows(0)(0).ToString
                header(noColumn) = no
            End If
            For Each table In details.Concat({ds.Tables(0).TableName})
                Db.Run("delete from " & table & " where " & idColumn & " = @Id", Values("@Id", id))
            Next
            If opType <> "Delete" Then
                For Each t As DataTable In ds.Tables
                    For Each r As DataRow In t.Rows
                        If t.Columns.Contains(idColumn) Then r(idColumn) = id
                        Insert(t.TableName, r)
                    Next
                Next
                If saved IsNot Nothing Then saved(id)
            End If
        Catch ex As SqliteException
            Return "Error: " & ex.Message
        End Try
        Return IIf(byId, id.ToString, no)
    End Function

    ''' <summary>
    ''' Inserts the values of a sent row whose columns the table has; a date column takes the
    ''' program's yyyyMMdd or dd/MM/yyyy as yyyy-MM-dd (and an empty one as no date), a picture
    ''' column its base64 as bytes.
    ''' </summary>
    Private Shared Sub Insert(ByVal table As String, ByVal r As DataRow)
        Dim known = Columns(table), names As New List(Of String), values As New Dictionary(Of String, Object)
        For Each col As DataColumn In r.Table.Columns
            Dim name = col.ColumnName.ToLower
            If Not known.ContainsKey(name) OrElse IsDBNull(r(col)) Then Continue For
            Dim value As Object = r(col).ToString
            Dim d As Date
            If known(name) = "datetime" AndAlso Date.TryParseExact(value, {"yyyyMMdd", "dd/MM/yyyy", "d/M/yyyy", "yyyy-MM-dd", "dd-MMM-yyyy", "d-MMM-yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then value = d.ToString("yyyy-MM-dd")
            If known(name) = "datetime" AndAlso value = "" Then value = DBNull.Value
            If known(name) = "blob" Then value = If(value.Length > 10, Convert.FromBase64String(value), DBNull.Value)
            names.Add("[" & col.ColumnName & "]")
            values("@p" & values.Count) = value
        Next
        Db.Run("insert into " & table & " (" & String.Join(",", names) & ") values (" & String.Join(",", values.Keys) & ")", values)
    End Sub

    ''' <summary>
    ''' A table's columns (lower case) and their declared types.
    ''' </summary>
    Private Shared Function Columns(ByVal table As String) As Dictionary(Of String, String)
        Dim list As New Dictionary(Of String, String)
        For Each r As DataRow In Db.Run("pragma table_info(" & table & ")", Nothing).Tables(0).Rows
            list(r("name").ToString.ToLower) = r("type").ToString.ToLower
        Next
        Return list
    End Function

    ''' <summary>
    ''' The tables as the screens read them back: each one that has rows, then a one-row table
    ''' holding its name.
    ''' </summary>
    Private Shared Function Named(ByVal parameters As Dictionary(Of String, Object), ByVal ParamArray nameAndSql() As String) As Rows
        Dim ds As New DataSet
        For i = 0 To nameAndSql.Length - 1 Step 2
            Dim t = Db.Run(nameAndSql(i + 1), parameters).Tables(0)
            If t.Rows.Count = 0 Then Continue For
            t.TableName = "Table" & ds.Tables.Count
            ds.Tables.Add(t.Copy)
            Dim name As New DataTable("Table" & ds.Tables.Count)
            name.Columns.Add("TblName")
            name.Rows.Add(nameAndSql(i))
            ds.Tables.Add(name)
        Next
        Return New Rows(ds)
    End Function

    Private Shared Function Values(ByVal ParamArray nameAndValue() As Object) As Dictionary(Of String, Object)
        Dim list As New Dictionary(Of String, Object)
        For i = 0 To nameAndValue.Length - 1 Step 2
            list(nameAndValue(i)) = nameAndValue(i + 1)
        Next
        Return list
    End Function

End Class
