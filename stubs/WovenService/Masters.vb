' Server stand-in operations of the Admin and Master screens: the saves write the rows
' of the DataSet the screen sends (its GetXml(), an XmlNode) into their tables, the deletes remove
' them, the retrieves and the prints read them back as the screens parse them. A save or a delete
' answers "" when it is done and the database's message when it is not.
Imports System.Xml

Partial Public Class Operations

#Region "Helpers"

    Private Shared Function MasterTable(ByVal ds As DataSet, ByVal name As String) As DataTable
        If ds.Tables.Contains(name) Then Return ds.Tables(name)
        If ds.Tables.Count > 0 Then Return ds.Tables(0)
        Return New DataTable(name)
    End Function

    Private Shared Function MasterColumns(ByVal table As String) As HashSet(Of String)
        Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each r As DataRow In Db.Run("pragma table_info([" & table & "])", Nothing).Tables(0).Rows
            names.Add(CStr(r("name")))
        Next
        Return names
    End Function

    Private Shared Function MasterField(ByVal r As DataRow, ByVal name As String) As String
        If Not r.Table.Columns.Contains(name) Then Return ""
        Return Db.Text(r(name)).Trim()
    End Function

    ''' <summary>
    ''' Writes the rows into the table: a row whose key names a record updates it (or removes it
    ''' when its Optype is Delete), any other row is added (under a new key when its key is 0 or
    ''' its Optype is New).
    ''' Columns that the table lacks are left aside. Answers the key of the last row.
    ''' </summary>
    Private Shared Function StoreMaster(ByVal t As DataTable, ByVal table As String, ByVal key As String) As Long
        Dim columns = MasterColumns(table)
        Dim id As Long
        For Each r As DataRow In t.Rows
            id = CLng(Val(MasterField(r, key)))
            ' A New row whose screen still holds the key of a record shown before is another record.
            If String.Compare(MasterField(r, "Optype"), "New", True) = 0 Then id = 0
            Dim values As New Dictionary(Of String, Object), names As New List(Of String)
            For Each col As DataColumn In t.Columns
                If String.Compare(col.ColumnName, key, True) = 0 OrElse Not columns.Contains(col.ColumnName) Then Continue For
                names.Add("[" & col.ColumnName & "]")
                values("@p" & values.Count) = r(col)
            Next
            values("@Id") = id
            If String.Compare(MasterField(r, "Optype"), "Delete", True) = 0 Then
                Db.Run("delete from [" & table & "] where [" & key & "] = @Id", values)
                Continue For
            End If
            Dim exists = id > 0 AndAlso Db.Run("select 1 from [" & table & "] where [" & key & "] = @Id", values).Tables(0).Rows.Count > 0
            If exists Then
                Dim sets As New List(Of String)
                For i = 0 To names.Count - 1
                    sets.Add(names(i) & " = @p" & i)
                Next
                If sets.Count > 0 Then Db.Run("update [" & table & "] set " & String.Join(",", sets) & " where [" & key & "] = @Id", values)
            Else
                If id > 0 Then names.Insert(0, "[" & key & "]")
                Dim params As New List(Of String)(values.Keys)
                params.Remove("@Id")
                If id > 0 Then params.Insert(0, "@Id")
                Db.Run("insert into [" & table & "] (" & String.Join(",", names) & ") values (" & String.Join(",", params) & ")", values)
                If id <= 0 Then id = CLng(Db.Run("select last_insert_rowid()", Nothing).Tables(0).Rows(0)(0))
            End If
        Next
        Return id
    End Function

    ''' <summary>
    ''' The detail rows of one record: those of the table under the parent's key are replaced by
    ''' the rows sent.
    ''' </summary>
    Private Shared Sub ReplaceDetails(ByVal t As DataTable, ByVal table As String, ByVal parentKey As String, ByVal parentId As Object)
        Dim p As New Dictionary(Of String, Object)
        p("@Id") = parentId
        Db.Run("delete from [" & table & "] where [" & parentKey & "] = @Id", p)
        If t.Columns.Contains(parentKey) Then
            For Each r As DataRow In t.Rows
                r(parentKey) = parentId
            Next
        End If
        InsertMasterRows(t, table)
    End Sub

    Private Shared Sub InsertMasterRows(ByVal t As DataTable, ByVal table As String)
        Dim columns = MasterColumns(table)
        For Each r As DataRow In t.Rows
            Dim values As New Dictionary(Of String, Object), names As New List(Of String)
            For Each col As DataColumn In t.Columns
                If Not columns.Contains(col.ColumnName) Then Continue For
                names.Add("[" & col.ColumnName & "]")
                values("@p" & values.Count) = r(col)
            Next
            Db.Run("insert into [" & table & "] (" & String.Join(",", names) & ") values (" & String.Join(",", values.Keys) & ")", values)
        Next
    End Sub

    ''' <summary>
    ''' Saves the one table of the sent DataSet; "" when done, else the database's message.
    ''' </summary>
    Private Shared Function SaveMaster(ByVal c As SoapCall, ByVal arg As String, ByVal table As String, ByVal key As String) As String
        Return MasterDone(Sub() StoreMaster(MasterTable(XmlArg(c, arg), table), table, key))
    End Function

    Private Shared Function RemoveMaster(ByVal table As String, ByVal key As String, ByVal id As Object) As String
        Dim p As New Dictionary(Of String, Object)
        p("@Id") = Val(id)
        Return MasterDone(Sub() Db.Run("delete from [" & table & "] where [" & key & "] = @Id", p))
    End Function

    Private Shared Function MasterDone(ByVal work As Action) As String
        Try
            work()
            Return ""
        Catch ex As SqliteException
            Return "Error: " & ex.Message
        End Try
    End Function

    Private Shared Function MasterRead(ByVal sql As String, ByVal ParamArray values() As Object) As Rows
        Dim p As New Dictionary(Of String, Object)
        For i = 0 To values.Length - 1
            p("@p" & i) = values(i)
        Next
        Return New Rows(Db.Run(sql, p))
    End Function

#End Region

#Region "Company, buyer and general accounts (frmMaster)"

    Public Shared Function rCompanySave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblCompanyMst", "CompanyId")
    End Function

    Public Shared Function rBuyerSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        Return MasterDone(Sub()
                        Dim id = StoreMaster(MasterTable(ds, "tblBuyerMst"), "tblBuyerMst", "BuyerId")
                        ' Same as Buyer: a new buyer is its own group, whose number the screen doesn't know yet.
                        MasterRead("update tblBuyerMst set GBuyerId = BuyerId where BuyerId = @p0 and SameAs = 'Y'", id)
                        If ds.Tables.Contains("tblcountryDtl") Then ReplaceDetails(ds.Tables("tblcountryDtl"), "tblcountryDtl", "BuyerId", id)
                        ' The buyer's countries are read back (buyer master, sales country help) from tblCountryAssignDtl.
                        If ds.Tables.Contains("tblcountryDtl") Then ReplaceDetails(ds.Tables("tblcountryDtl"), "tblCountryAssignDtl", "BuyerId", id)
                    End Sub)
    End Function

    Public Shared Function rGenMstSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        Return MasterDone(Sub()
                        Dim id = StoreMaster(MasterTable(ds, "tblGenMst"), "tblGenMst", "AccId")
                        If ds.Tables.Contains("tblCategoryAssignDtl") Then ReplaceDetails(ds.Tables("tblCategoryAssignDtl"), "tblCategoryAssignDtl", "GenId", id)
                    End Sub)
    End Function

    ''' <summary>
    ''' The banks of a company, a buyer or an account: those of the first row's owner are replaced.
    ''' </summary>
    Public Shared Function RSaveBankAssign(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "tblBankAssignDtl")
        If t.Rows.Count = 0 Then Return ""
        Dim r = t.Rows(0)
        For Each owner In {"CompanyId", "BuyerId", "GenId"}
            If Val(MasterField(r, owner)) > 0 Then Return MasterDone(Sub() ReplaceDetails(t, "tblBankAssignDtl", owner, Val(MasterField(r, owner))))
        Next
        Return ""
    End Function

    Public Shared Function RSaveRegAndVAT(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "tblRegAndVATDtl")
        If t.Rows.Count = 0 Then Return ""
        Return MasterDone(Sub() ReplaceDetails(t, "tblRegAndVATDtl", "CompanyId", Val(MasterField(t.Rows(0), "CompanyId"))))
    End Function

    Public Shared Function rCompanyDet(ByVal c As SoapCall) As Object
        Return MasterRead("select C.*, ifnull(G.AccName, '') as CBankName from tblCompanyMst C left join tblGenMst G on G.AccId = C.BankId where C.CompanyId = @p0", Val(c.Text("lngCompanyId")))
    End Function

    Public Shared Function rBuyerDet(ByVal c As SoapCall) As Object
        Return MasterRead("select B.*, ifnull(A.AccName, '') as Agent, ifnull(I.Buyer, '') as Importer, ifnull(G.Buyer, '') as GBuyer from tblBuyerMst B " &
                    "left join tblGenMst A on A.AccId = B.AgentId left join tblBuyerMst I on I.BuyerId = B.ImporterId left join tblBuyerMst G on G.BuyerId = B.GBuyerId " &
                    "where B.BuyerId = @p0", Val(c.Text("lngBuyerId")))
    End Function

    Public Shared Function rGeneralDet(ByVal c As SoapCall) As Object
        Return MasterRead("select G.*, ifnull(M.MasterType, G.AccType) as MasterType from tblGenMst G left join MasterType M on M.Type = G.AccType where G.AccId = @p0", Val(c.Text("lngAccId")))
    End Function

    Public Shared Function rCompanyMstDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblCompanyMst", "CompanyId", c.Text("intCompanyId"))
    End Function

    Public Shared Function rBuyerMstDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblBuyerMst", "BuyerId", c.Text("intBuyerId"))
    End Function

    Public Shared Function rGeneralMstDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblGenMst", "AccId", c.Text("intAccId"))
    End Function

    Public Shared Function ChkRecords(ByVal c As SoapCall) As Object
        Return Db.Query(c.Text("StrQry")).Tables(0).Rows.Count > 0
    End Function

    Public Shared Function RepCompanyMst(ByVal c As SoapCall) As Object
        Return MasterRead("select * from tblCompanyMst order by Company")
    End Function

    Public Shared Function RepBuyerMst(ByVal c As SoapCall) As Object
        Return MasterRead("select * from tblBuyerMst order by Buyer")
    End Function

#End Region

#Region "The common masters (frmCommonMst) and the small ones"

    Public Shared Function rDivisionSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblDivMst", "DivId")
    End Function

    Public Shared Function rDivisionDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblDivMst", "DivId", c.Text("intDivId"))
    End Function

    Public Shared Function rSeasonSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblSeasonMst", "SeasonId")
    End Function

    Public Shared Function rSeasonDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblSeasonMst", "SeasonId", c.Text("intSeasonId"))
    End Function

    Public Shared Function rStylishSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblStylishMst", "StylishId")
    End Function

    Public Shared Function rStylishDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblStylishMst", "StylishId", c.Text("intSeasonId"))
    End Function

    Public Shared Function rSampleTypeSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblSampleTypeMst", "STypeId")
    End Function

    Public Shared Function rSampleTypeDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblSampleTypeMst", "STypeId", c.Text("lngSTypeId"))
    End Function

    ''' <summary>
    ''' Item types; a new one answers its id (the Trim Description screen links its suppliers to it).
    ''' </summary>
    Public Shared Function rTypeSave(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "tblTypeMst")
        ' Only the trim description (Type T, P or O) reads a new record's number; the yarn, fabric
        ' and weave types read "" as saved.
        Dim isNew = t.Rows.Count > 0 AndAlso MasterField(t.Rows(0), "OpType") = "New" AndAlso {"T", "P", "O"}.Contains(MasterField(t.Rows(0), "Type"))
        Dim id As Long
        Dim result = MasterDone(Sub() id = StoreMaster(t, "tblTypeMst", "TypeId"))
        If result = "" AndAlso isNew Then Return CStr(id)
        Return result
    End Function

    Public Shared Function rTypeDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblTypeMst", "TypeId", c.Text("intTypeId"))
    End Function

    Public Shared Function rTrackSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblTrackMst", "TrackId")
    End Function

    Public Shared Function rTrackDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblTrackMst", "TrackId", c.Text("intTrackId"))
    End Function

    ''' <summary>
    ''' Components: the screen sends the kind as Type, the table keeps it as CType.
    ''' </summary>
    Public Shared Function rComponentSave(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "tblComponentMst")
        If t.Columns.Contains("Type") AndAlso Not t.Columns.Contains("CType") Then t.Columns("Type").ColumnName = "CType"
        Return MasterDone(Sub() StoreMaster(t, "tblComponentMst", "ComponentId"))
    End Function

    Public Shared Function rComponentDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblComponentMst", "ComponentId", c.Text("intComponentId"))
    End Function

    Public Shared Function rCountSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblCountMst", "CountId")
    End Function

    Public Shared Function rCountDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblCountMst", "CountId", c.Text("intCountId"))
    End Function

    Public Shared Function rContentSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblContentMst", "ContentId")
    End Function

    Public Shared Function rContentDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblContentMst", "ContentId", c.Text("intContentId"))
    End Function

    Public Shared Function TaxSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblTaxMst", "TaxId")
    End Function

    Public Shared Function TaxMstDel(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblTaxMst", "TaxId", c.Text("intTaxId"))
    End Function

    Public Shared Function RepCommonMst(ByVal c As SoapCall) As Object
        Return MasterRead("select TypeId, ItemType, Type from tblTypeMst where Type = @p0 order by ItemType", c.Text("Cond"))
    End Function

    Public Shared Function RepContentMst(ByVal c As SoapCall) As Object
        Return MasterRead("select ContentId, Content, Type from tblContentMst where ifnull(Type, '') like @p0 order by Content", c.Text("cond") & "%")
    End Function

    Public Shared Function rUOMSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblUOMMst", "UOMId")
    End Function

    Public Shared Function rUOMDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblUOMMst", "UOMId", c.Text("intUOMId"))
    End Function

    Public Shared Function rUOMConvSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblUOMConvertMst", "UOMConverterId")
    End Function

    Public Shared Function rUOMConvDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblUOMConvertMst", "UOMConverterId", c.Text("IntUOMConverterId"))
    End Function

    Public Shared Function bColorSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblColorMst", "ColorId")
    End Function

    Public Shared Function bColorDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblColorMst", "ColorId", c.Text("intColorId"))
    End Function

    Public Shared Function RepColorMst(ByVal c As SoapCall) As Object
        Return MasterRead("select ColorId, ColorCode, ColorDesc from tblColorMst order by ColorCode")
    End Function

    Public Shared Function bSizeSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblSizeMst", "SizeId")
    End Function

    Public Shared Function rCountrySave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblCountryMst", "CountryId")
    End Function

    Public Shared Function rCountryDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblCountryMst", "CountryId", c.Text("intCountryId"))
    End Function

    Public Shared Function RepCountryMst(ByVal c As SoapCall) As Object
        Return MasterRead("select * from tblCountryMst order by Country")
    End Function

    Public Shared Function rCatSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblCatMst", "CatId")
    End Function

    Public Shared Function rCatDelete(ByVal c As SoapCall) As Object
        Return RemoveMaster("tblCatMst", "CatId", c.Text("intUOMId"))
    End Function

    Public Shared Function SaveDepartment(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "XmlDoc", "tblDepartmentMst", "Dept_Id")
    End Function

    Public Shared Function SaveDesgination(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "XmlDoc", "tblDesignationMst", "Desg_Id")
    End Function

    Public Shared Function SaveSalesCountry(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "XmlDoc", "tblSalesCountryMst", "CountryId")
    End Function

#End Region

#Region "Garments, fabrics, trims and processes"

    Public Shared Function rGarmentSave(ByVal c As SoapCall) As Object
        Dim ds = XmlArg(c, "xmlDoc")
        Return MasterDone(Sub()
                        Dim id = StoreMaster(MasterTable(ds, "tblGarmentMst"), "tblGarmentMst", "GarmentId")
                        If ds.Tables.Contains("tblGarCompMst") Then ReplaceDetails(ds.Tables("tblGarCompMst"), "tblGarCompMst", "GarmentId", id)
                    End Sub)
    End Function

    Public Shared Function GarmentMstRet(ByVal c As SoapCall) As Object
        Return MasterRead("select G.ComponentId, C.Component, C.CType from tblGarCompMst G join tblComponentMst C on C.ComponentId = G.ComponentId " &
                    "where G.GarmentId = @p0 order by G.Slno", Val(c.Text("lngGarmentId")))
    End Function

    Public Shared Function RepGarmentMst(ByVal c As SoapCall) As Object
        Return MasterRead("select G.GarmentId, G.Garment, G.Type, G.Gender, D.Division from tblGarmentMst G left join tblDivMst D on D.DivId = G.DivId where G.Type = @p0 order by G.Garment", c.Text("Cond"))
    End Function

    ''' <summary>
    ''' A fabric: a new one answers its number (the screen's item code), Delete removes it.
    ''' </summary>
    Public Shared Function FabricMstSave(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "tblFabricMst")
        If t.Rows.Count = 0 Then Return ""
        Dim op = MasterField(t.Rows(0), "Optype")
        If op = "Delete" Then Return RemoveMaster("tblFabricMst", "FabId", MasterField(t.Rows(0), "FabID"))
        Dim id As Long
        Dim result = MasterDone(Sub() id = StoreMaster(t, "tblFabricMst", "FabId"))
        If result <> "" OrElse op <> "New" Then Return result
        ' The number is the new fabric's item code, which the lookups show and the specs keep.
        Db.Run("update tblFabricMst set ItemCode = FabId where FabId = @Id", New Dictionary(Of String, Object) From {{"@Id", id}})
        Return CStr(id)
    End Function

    Public Shared Function RepFabricMst(ByVal c As SoapCall) As Object
        Return MasterRead("select * from FabricMst order by ItemCode")
    End Function

    Public Shared Function TrimMstRet(ByVal c As SoapCall) As Object
        Return MasterRead("select * from QryTrimMst where TrimId = @p0", Val(c.Text("lngTrimid")))
    End Function

    Public Shared Function ProcessMstSave(ByVal c As SoapCall) As Object
        Return SaveMaster(c, "xmlDoc", "tblProcessMst", "ProcessId")
    End Function

    Public Shared Function ProdProcessSave(ByVal c As SoapCall) As Object
        Dim t = XmlArg(c, "xmlDoc")
        Return MasterDone(Sub()
                        For Each table As DataTable In t.Tables
                            StoreMaster(table, "tblProdProcessMst", "ProdProcessId")
                        Next
                    End Sub)
    End Function

#End Region

#Region "Admin: parameters, users, rights, buyer log, terms, holidays"

    ''' <summary>
    ''' A company's one row of parameters, keyed by the company: the screen sends it as New each time.
    ''' </summary>
    Public Shared Function SaveParameters(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDOC"), "tblParameters")
        If t.Columns.Contains("Optype") Then t.Columns.Remove("Optype")
        Return MasterDone(Sub() StoreMaster(t, "tblParameters", "CompanyId"))
    End Function

    Public Shared Function RetParameters(ByVal c As SoapCall) As Object
        Return MasterRead("select P.*, ifnull(U.UOMCode, '') as UomCode from tblParameters P left join tblUOMMst U on U.UOMId = P.Pcs_UomId where P.CompanyId = @p0", Val(c.Text("CompanyID")))
    End Function

    ''' <summary>
    ''' The screen sends its options as numbers (SampOrPat 1 sample, 2 pattern; Buylog and
    ''' AdvOpts 1 yes); the table keeps them as the Y/N flags the login and UserRet read.
    ''' </summary>
    Public Shared Function rUserSave(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "tblUserMst")
        For Each name In {"SampDept", "PatDept", "BuyerLog"}
            If Not t.Columns.Contains(name) Then t.Columns.Add(name)
        Next
        For Each r As DataRow In t.Rows
            r("SampDept") = IIf(MasterField(r, "SampOrPat") = "1", "Y", "N")
            r("PatDept") = IIf(MasterField(r, "SampOrPat") = "2", "Y", "N")
            r("BuyerLog") = IIf(MasterField(r, "Buylog") = "1", "Y", "N")
            If t.Columns.Contains("AdvOpts") Then r("AdvOpts") = IIf(MasterField(r, "AdvOpts") = "1", "Y", "N")
        Next
        Return MasterDone(Sub() StoreMaster(t, "tblUserMst", "UserId"))
    End Function

    Public Shared Function UserRet(ByVal c As SoapCall) As Object
        Return MasterRead("select U.*, ifnull(S1.UserName, '') as Supervisor1, ifnull(S2.UserName, '') as Supervisor2, ifnull(L.UserName, '') as LCRequstMail " &
                    "from tblUserMst U left join tblUserMst S1 on S1.UserId = U.Supr1UserId left join tblUserMst S2 on S2.UserId = U.Supr2UserId " &
                    "left join tblUserMst L on L.UserId = U.LCRequstMailId " &
                    "where U.UserId = @p0", Val(c.Text("lngUserid")))
    End Function

    ''' <summary>
    ''' The rights of one user for one product are replaced by those sent.
    ''' </summary>
    Public Shared Function sSaveUserRights(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDOC"), "tblUserRights")
        If t.Rows.Count = 0 Then Return ""
        Return MasterDone(Sub()
                        Dim p As New Dictionary(Of String, Object)
                        p("@UserId") = Val(MasterField(t.Rows(0), "UserId"))
                        p("@Product") = MasterField(t.Rows(0), "Product")
                        Db.Run("delete from tblUserRights where UserId = @UserId and Product = @Product", p)
                        InsertMasterRows(t, "tblUserRights")
                    End Sub)
    End Function

    ''' <summary>
    ''' A user's buyers: the rows sent replace the user's; with OpType Delete they only go.
    ''' </summary>
    Public Shared Function BuyerLogSave(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "LogSave")
        If t.Rows.Count = 0 Then Return ""
        Dim user = Val(MasterField(t.Rows(0), "UserID"))
        Return MasterDone(Sub()
                        If MasterField(t.Rows(0), "OpType") = "Delete" Then
                            MasterRead("delete from tblBuyerLog where UserId = @p0", user)
                        Else
                            ReplaceDetails(t, "tblBuyerLog", "UserId", user)
                        End If
                    End Sub)
    End Function

    ''' <summary>
    ''' Every buyer, BuyerControl 1 where the user has it: the screen ticks those.
    ''' </summary>
    Public Shared Function BuyerRet(ByVal c As SoapCall) As Object
        Return MasterRead("select case when L.UserId is null then 0 else 1 end as BuyerControl, B.BuyerId, ifnull(B.ShCode, '') as ShCode, B.Buyer " &
                          "from tblBuyerMst B left join tblBuyerLog L on L.BuyerId = B.BuyerId and L.UserId = @p0 order by B.Buyer", Val(c.Text("lngUserID")))
    End Function

    Public Shared Function RepBuyerLogMst(ByVal c As SoapCall) As Object
        Return MasterRead("select U.UserCode, U.UserName, B.Buyer from tblBuyerLog L join tblUserMst U on U.UserId = L.UserId join tblBuyerMst B on B.BuyerId = L.BuyerId " &
                    "where @p0 = 0 or L.UserId = @p0 order by U.UserCode, B.Buyer", Val(c.Text("Cond")))
    End Function

    ''' <summary>
    ''' The print of every user (UserId 0) or one: the users that have buyers, then their buyers.
    ''' </summary>
    Public Shared Function RepBuyerLogMst_Multi(ByVal c As SoapCall) As Object
        Return MasterRead("select distinct U.UserId, U.UserCode, U.UserName from tblBuyerLog L join tblUserMst U on U.UserId = L.UserId " &
                    "where @p0 = 0 or L.UserId = @p0 order by U.UserName; " &
                    "select L.UserId, B.Buyer from tblBuyerLog L join tblBuyerMst B on B.BuyerId = L.BuyerId where @p0 = 0 or L.UserId = @p0 order by B.Buyer", Val(c.Text("UserId")))
    End Function

    ''' <summary>
    ''' Terms and conditions of a company and a purchase type (IndType): those sent replace them.
    ''' </summary>
    Public Shared Function PurTC(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "xmlDoc"), "tblTermsAndcond")
        If t.Rows.Count = 0 Then Return ""
        Return MasterDone(Sub()
                        MasterRead("delete from tblTermsAndcond where CompanyId = @p0 and IndType = @p1", Val(MasterField(t.Rows(0), "CompanyID")), MasterField(t.Rows(0), "INDType"))
                        InsertMasterRows(t, "tblTermsAndcond")
                    End Sub)
    End Function

    ''' <summary>
    ''' Four tables, fabric, trim, other and grey terms (Ind F, T, O, G followed by the type), each
    ''' led by a row of SLNO 0 that the screen skips: its grid rows are the table's rows, counted
    ''' from that leading row.
    ''' </summary>
    Public Shared Function TCRet(ByVal c As SoapCall) As Object
        Dim sql = ""
        For Each kind In {"F", "T", "O", "G"}
            sql &= "select '' as Conditions, 0 as SLNO union all select Description, SLNO from tblTermsAndcond where CompanyId = @p0 and Ind = '" & kind & "' || @p1 order by SLNO;"
        Next
        Return MasterRead(sql, Val(c.Text("lngCompID")), c.Text("Type"))
    End Function

    ''' <summary>
    ''' The holidays sent (Date as yyyyMMdd, kept as yyyy-MM-dd; Name; HolidayId 0 for a new one).
    ''' </summary>
    Public Shared Function PayHolidaySave(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "XmlDoc"), "Table1")
        If t.Columns.Contains("Date") Then t.Columns("Date").ColumnName = "HoliDt"
        If t.Columns.Contains("Name") Then t.Columns("Name").ColumnName = "HoliName"
        If t.Columns.Contains("HolidayId") Then t.Columns("HolidayId").ColumnName = "HoliId"
        For Each r As DataRow In t.Rows
            Dim d = MasterField(r, "HoliDt")
            If d.Length = 8 AndAlso IsNumeric(d) Then r("HoliDt") = d.Substring(0, 4) & "-" & d.Substring(4, 2) & "-" & d.Substring(6, 2)
        Next
        Return MasterDone(Sub() StoreMaster(t, "TblPayHolidayMst", "HoliId"))
    End Function

    Public Shared Function PayHolidayDelete(ByVal c As SoapCall) As Object
        Dim t = MasterTable(XmlArg(c, "XmlDoc"), "tbldel")
        Return MasterDone(Sub()
                        For Each r As DataRow In t.Rows
                            MasterRead("delete from TblPayHolidayMst where HoliId = @p0", Val(MasterField(r, "HolidayId")))
                        Next
                    End Sub)
    End Function

#End Region

#Region "Screen snapshots, the connection, the remaining prints"

    ''' <summary>
    ''' A screen's unsaved entry (frmProcessMst), kept under the machine's and the screen's name.
    ''' </summary>
    Public Shared Function SaveRestore(ByVal c As SoapCall) As Object
        Dim e = c.Arg("XmlDoc")
        MasterRead("delete from tblRestore where FileName = @p0; insert into tblRestore (FileName, Snapshot) values (@p0, @p1)", c.Text("StrFileName"), If(e Is Nothing, "", e.InnerXml))
        Return Nothing
    End Function

    Public Shared Function RestoreMe(ByVal c As SoapCall) As Object
        Dim ds As New DataSet
        Dim t = MasterRead("select Snapshot from tblRestore where FileName = @p0", c.Text("StrFileName")).Data.Tables(0)
        If t.Rows.Count > 0 AndAlso Db.Text(t.Rows(0)(0)) <> "" Then ds.ReadXml(New StringReader(Db.Text(t.Rows(0)(0))))
        Return New Rows(ds)
    End Function

    Public Shared Function ProdProcessRet(ByVal c As SoapCall) As Object
        ' Status Y: the process is in use (in a costing or a day's production), and the screen locks its row.
        Return MasterRead("select P.*, ifnull(D.ProdName, '') as depdprocname, case when exists (select 1 from tblPreCostProcessDtl C where C.ProdProcessId = P.ProdProcessId) " &
                    "or exists (select 1 from tblDlyProdHdr H where H.ProdProcessId = P.ProdProcessId) then 'Y' else 'N' end as Status " &
                    "from tblProdProcessMst P left join tblProdProcessMst D on D.ProdProcessId = P.DepdProcessid order by P.Slno, P.ProdProcessId")
    End Function

    ''' <summary>
    ''' The parts of the connection string that the screen shows: the database file here.
    ''' </summary>
    Public Shared Function Connection_Informations(ByVal c As SoapCall) As Object
        Dim file = Db.Text(Db.Run("pragma database_list", Nothing).Tables(0).Rows(0)("file"))
        Return New String() {"Data Source=" & file, "Initial Catalog=" & Path.GetFileNameWithoutExtension(file), "Pooling=False", "Max Pool Size=1"}
    End Function

    Public Shared Function RepSeasonMst(ByVal c As SoapCall) As Object
        Return MasterRead("select SeasonId, Season from tblSeasonMst order by Season")
    End Function

    Public Shared Function RepCountMst(ByVal c As SoapCall) As Object
        Return MasterRead("select CountId, Counts, CntCns, Reed, Pick from tblCountMst order by Counts")
    End Function

    Public Shared Function RepTaxMst(ByVal c As SoapCall) As Object
        Return MasterRead("select TaxId, TaxName, TaxPer, SurPer, SubTaxName, SubType from tblTaxMst order by TaxName")
    End Function

#End Region

#Region "Basic trim templates"

    ''' <summary>
    ''' GetDS holds the template (its first table) and its trims (the second). New gives the
    ''' template a new MaxIDColName, Edit keeps it, both replace its trims; Delete removes both.
    ''' Answers the template's id, or the database's message.
    ''' </summary>
    Public Shared Function BasicTrimTemplate_HeaderAndDetail_Save(ByVal c As SoapCall) As Object
        Dim ds = c.DataSetArg("GetDS"), key = c.Text("MaxIDColName"), op = c.Text("OpType")
        If ds.Tables.Count = 0 Then Return ""
        Dim header = ds.Tables(0)
        Dim id As Long = CLng(Val(If(header.Rows.Count > 0, MasterField(header.Rows(0), key), "")))
        Try
            If op = "Delete" Then
                For Each t As DataTable In ds.Tables
                    MasterRead("delete from [" & t.TableName & "] where [" & key & "] = @p0", id)
                Next
                Return CStr(id)
            End If
            If op = "New" Then
                For Each r As DataRow In header.Rows
                    r(key) = 0
                Next
            End If
            id = StoreMaster(header, header.TableName, key)
            For i = 1 To ds.Tables.Count - 1
                ReplaceDetails(ds.Tables(i), ds.Tables(i).TableName, key, id)
            Next
            Return CStr(id)
        Catch ex As SqliteException
            Return "Error: " & ex.Message
        End Try
    End Function

#End Region

End Class
