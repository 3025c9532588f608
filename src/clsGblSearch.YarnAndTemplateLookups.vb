Imports ADODB

Partial Public Class clsGblSearch
  
    ''' <summary>
    ''' Builds a yarn lookup over YARN_MST joined to content, count, type and UOM masters, lets the
    ''' user pick in a frmHelp dialog, and copies row 0 of HelpDT into a Yarn_Type. Ret is True only
    ''' when HelpDT has a row and every cell converts. StrDefHelpName and a trimmed StrDefText go to
    ''' PopulateControls. StrCondition is added to the WHERE clause.
    ''' </summary>
    Public Function Yarn_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCondition As String = "") As Yarn_Type
        ' ReDim without Preserve drops whatever an earlier lookup left in these shared arrays, so
        ' each lookup describes its own columns from scratch before PopulateControls runs.
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)
        ' Entry n of the name, caption and width arrays describes the nth column of HelpQry. Some
        ' names here differ from the query's aliases (YARN_TYPE_ID against YarnTypeId), and the
        ' pick is read back by position, so the order of the SELECT list is what counts.
        StrColName(0) = "YARN_ID"
        StrColName(1) = "YARN_CODE"
        StrColName(2) = "YARN_TYPE_ID"
        StrColName(3) = "YARN_TYPE"
        StrColName(4) = "COMPOSITION_ID"
        StrColName(5) = "CONTENT"
        StrColName(6) = "YARN_COUNT_ID"
        StrColName(7) = "YARN_COUNT_DESCRIPTION"
        StrColName(8) = "STOCK_QTY"
        StrColName(9) = "SOURCE"
        StrColName(10) = "RATE"
        StrColName(11) = "REORDERQTY"
        StrColName(12) = "UOM_ID"
        StrColName(13) = "UOMCode"
        
        ' The id columns (0, 2, 4, 6 and 12) get an empty caption here and a width of 0 below,
        ' while the text columns get a caption and a width.
        StrColCap(0) = ""
        StrColCap(1) = "YARN CODE"
        StrColCap(2) = ""
        StrColCap(3) = "YARN TYPE"
        StrColCap(4) = ""
        StrColCap(5) = "COMPOSITION"
        StrColCap(6) = ""
        StrColCap(7) = "YARN COUNT"
        StrColCap(8) = "STOCK QTY"
        StrColCap(9) = "SOURCE"
        StrColCap(10) = "RATE"
        StrColCap(11) = "REORDERQTY"
        StrColCap(12) = ""
        StrColCap(13) = "UOM"
        
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 120
        StrColWidth(4) = 0
        StrColWidth(5) = 180
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 60
        StrColWidth(10) = 80
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80

        ' StrCondition is pasted after the last join test as it stands, so it must begin with its
        ' own connector, e.g. " AND Y.STOCK_QTY > 0". An empty string leaves only the joins. The
        ' parentheses around 1 = 1 and the first two joins do not change the result, because every
        ' test is joined by AND.
        HelpQry = " Select Y.YARN_ID,Y.YARN_CODE, YT.YARN_TYPE_ID as YarnTypeId,Yarn_Type,Y.COMPOSITION_ID as ContentId,CO.CONTENT , YC.YARN_COUNT_ID as CountId, YARN_COUNT_DESCRIPTION, Y.STOCK_QTY,SOURCE,RATE,REORDERQTY,UOM_ID, UOM.UOMCode " & _
                  " From YARN_MST AS Y,tblContentMst AS CO,tblUOMMst AS UOM,tblYARNCOUNTMST AS YC,tblYARNTYPEMST AS YT " & _
                  "Where(1 = 1 " & _
                  "And CO.CONTENTID = Y.COMPOSITION_ID " & _
                  "And Y.YARN_COUNT_ID = YC.YARN_COUNT_ID) " & _
                  " AND Y.YARN_TYPE_ID = YT.YARN_TYPE_ID AND UOM.UOMID = Y.UOM_ID " & StrCondition
        ' Newest yarn ids come first.
        HelpQry = HelpQry & " Order by Y.YARN_ID DESC"
        
        Dim ObjHelp1 As New frmHelp
        Dim coll As New Yarn_Type
        Dim RetVal As Boolean
        ' The dialog is shown only when PopulateControls returns True. HelpDT is read below either
        ' way, so whatever row 0 it holds is returned even if no dialog appeared.
        RetVal = ObjHelp1.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True)
        If RetVal = True Then ObjHelp1.ShowDialog()
        Try
            ' Only row 0 is taken. The cells are read by position 0 to 13, matching the SELECT
            ' list of HelpQry, not the names in StrColName.
            If HelpDT.Rows.Count <> 0 Then
                coll.Ret = True
                ' Numeric cells go through Val and text cells through Trim. A cell that cannot be
                ' converted throws into the Catch below.
                coll.YARN_ID = Val(HelpDT.Rows(0).Item(0))
                coll.YARN_CODE = Trim(HelpDT.Rows(0).Item(1))
                coll.YARN_TYPE_ID = Val(HelpDT.Rows(0).Item(2))
                coll.YARN_TYPE = Trim(HelpDT.Rows(0).Item(3))
                coll.COMPOSITION_ID = Val(HelpDT.Rows(0).Item(4))
                coll.Content = Trim(HelpDT.Rows(0).Item(5))
                coll.YARN_COUNT_ID = Val(HelpDT.Rows(0).Item(6))
                coll.YARN_COUNT_DESCRIPTION = Trim(HelpDT.Rows(0).Item(7))
                coll.STOCK_QTY = Val(HelpDT.Rows(0).Item(8))
                coll.SOURCE = Trim(HelpDT.Rows(0).Item(9))
                coll.RATE = Val(HelpDT.Rows(0).Item(10))
                coll.REORDERQTY = Val(HelpDT.Rows(0).Item(11))
                coll.UOM_ID = Val(HelpDT.Rows(0).Item(12))
                coll.UOMDesc = Trim(HelpDT.Rows(0).Item(13))
            Else
                ' No row in HelpDT means no choice, and the caller gets Ret False with the other
                ' fields at their defaults.
                coll.Ret = False
            End If
        Catch ex As Exception
            ' Fields copied before the failing cell keep their values, so callers should test Ret
            ' rather than the ids.
            coll.Ret = False
            ' The full exception text is shown to the user, and the method still returns coll
            ' rather than rethrowing.
            MsgBox(ex.ToString)
        End Try
        Return coll
    End Function


    ''' <summary>
    ''' Looks up trims that appear in at least one basic-trim template detail row, filtered by
    ''' Active = Y or N from blnActive plus strCond. It returns row 0 of HelpDT as a TrimCodeType.
    ''' Unlike the yarn lookup, a single matching row is taken without showing the dialog.
    ''' </summary>
    Public Function TrimITemCodeewithBasicTrims(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "M") As TrimCodeType
        ' Sixteen columns are described here, matching the sixteen items in the "M" query's SELECT
        ' list by position.
        ReDim StrColName(16)
        ReDim StrColCap(16)
        ReDim StrColWidth(16)
        StrColName(0) = "T.TrimID"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItemCode"
        StrColName(3) = "ItSize"
        StrColName(4) = "ItColor"
        StrColName(5) = "ItStyle"
        StrColName(6) = "UOM"
        StrColName(7) = "UOMId"
        StrColName(8) = "Rate"
        StrColName(9) = "RateUOM"
        StrColName(10) = "RateUOMID"
        StrColName(11) = "OpStock"
        StrColName(12) = "Active"
        StrColName(13) = "Currency"
        StrColName(14) = "Itemtype"
        StrColName(15) = "TypeId"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Desc"
        StrColCap(2) = "Item Code"
        StrColCap(3) = "ItSize"
        StrColCap(4) = "ItColor"
        StrColCap(5) = "ItStyle"
        StrColCap(6) = "UOM"
        StrColCap(7) = "UOMId"
        StrColCap(8) = "Rate"
        StrColCap(9) = "RateUOM"
        StrColCap(10) = "RateUOMID"
        StrColCap(11) = "OpStock"
        StrColCap(12) = "Active"
        StrColCap(13) = "Currency"
        StrColCap(14) = "Itemtype"
        StrColCap(15) = "TypeId"

        StrColWidth(0) = 0
        StrColWidth(1) = 280
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80
        StrColWidth(14) = 100
        StrColWidth(15) = 0

        'Active Qry
        Dim strActive As String
        ' blnActive picks the value compared with T.Active: True gives 'Y' and False gives 'N', so
        ' active and inactive trims are never listed together.
        If blnActive = True Then
            strActive = "Y"
        Else
            strActive = "N"
        End If

        ' Only StrHType "M" sets HelpQry. For any other value HelpQry is not assigned here and
        ' keeps whatever text it held before this call.
        Select Case StrHType
            'Trim Master
            Case "M"
                ' TblUOmMst is joined twice: A gives the item's UOM through T.UOMId and B the
                ' rate's UOM through T.RateUOMId. The template header and detail joins keep only
                ' trims listed in some template. strCond is placed before ORDER BY and needs its
                ' own leading AND.
                HelpQry = " select T.TrimID,ItemDesc,ItemCode,ItSize,ItColor,ItStyle,A.UOMCode,A.UOMId,T.Rate,b.UOMCode,RateUOMID,  OpStock,T.Active,T.Currency,TM.Itemtype,TM.TypeId" & _
                            " from tblTrimMst T,TblUOmMst A,TblUOmMst B,tblTypeMst TM,   tblBasicTrim_Template as TH,tblBasicTrim_Template_Detail as TD  " & _
                            "  Where TH.Basic_Trim_Template_id=TD.Basic_Trim_Template_id and TD.TrimId=T.TrimId and   " & _
                            "  T.UOMId=A.UOMId And T.RateUOMId=B.UOMId and T.TypeID=TM.TypeID And T.Active= '" & Trim(strActive) & "' " & _
                             strCond & " Order By T.TrimID Desc"

        End Select

        Dim Help As New frmHelp
        Dim RetVal As Boolean
        Dim coll As New TrimCodeType
        ' StrHType does not reach this call; the title stays "Trim Master" for every value.
        RetVal = Help.PopulateControls(2, "Trim Master", 1, Trim(strDefText), True)

        If RetVal = True Then
            ' When HelpDT holds exactly one row, the dialog is skipped and that row is returned
            ' directly. For example, a default text that matches a single trim needs no click.
            If HelpDT.Rows.Count <> 1 Then
                Help.ShowDialog()
            End If
        End If

        Try
            ' There is no Else here, so Ret is set only when a row is found. Nothing clears it on
            ' failure, and a row that fails part way still returns Ret True with the fields filled
            ' up to that cell.
            If HelpDT.Rows.Count <> 0 Then
                coll.Ret = True
                coll.TrimID = Val(HelpDT.Rows(0).Item(0))
                coll.TrimDesc = Trim(HelpDT.Rows(0).Item(1))
                coll.ItemCode = Trim(HelpDT.Rows(0).Item(2))
                coll.TrimSize = Trim(HelpDT.Rows(0).Item(3))
                coll.TrimColor = Trim(HelpDT.Rows(0).Item(4))
                coll.TrimStyle = Trim(HelpDT.Rows(0).Item(5))
                coll.UOM = Trim(HelpDT.Rows(0).Item(6))
                coll.UOMID = Val(HelpDT.Rows(0).Item(7))
                coll.Rate = Val(HelpDT.Rows(0).Item(8))
                coll.RateUOM = Trim(HelpDT.Rows(0).Item(9))
                coll.RateUOMID = Val(HelpDT.Rows(0).Item(10))
                coll.Stock = Val(HelpDT.Rows(0).Item(11))
                coll.Active = Trim(HelpDT.Rows(0).Item(12))
                coll.Currency = Trim(HelpDT.Rows(0).Item(13))
                coll.Itemtype = Trim(HelpDT.Rows(0).Item(14))
                coll.TypeID = Val(HelpDT.Rows(0).Item(15))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return coll
    End Function

    ''' <summary>
    ''' The return type of TemplateHelp.
    ''' </summary>
    Public Structure TemplateType
        Dim Ret As Boolean
        Dim TemplateId As Long
        Dim TemplateName As String
        Dim TemplateType As String
        ''' <summary>
        ''' j receives the TemplateType column. TemplateHelp does not assign the TemplateType field.
        ''' </summary>
        Dim j As String
    End Structure
    ''' <summary>
    ''' Lists terms templates ordered by name, with StrCond added after WHERE 1=1, and returns the
    ''' id, name and type of row 0 of HelpDT after the dialog.
    ''' </summary>
    Public Function TemplateHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As TemplateType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "Terms_Template_Id"
        StrColName(1) = "Terms_TemplateName"
        StrColName(2) = "TemplateType"


        StrColCap(0) = "Template_Id"
        StrColCap(1) = "TemplateName"
        StrColCap(2) = "Template Type"


        StrColWidth(0) = 0
        StrColWidth(1) = 500
        StrColWidth(2) = 0

        ' WHERE 1=1 lets StrCond be empty or begin with AND without changing how the clause is
        ' built.
        HelpQry = " select Terms_Template_Id,Terms_TemplateName,TemplateType from tblTermsTemplate " & _
                    " Where 1=1 " & StrCond & " Order by Terms_TemplateName "

        Dim ObjHelp1 As New frmHelp
        Dim coll As New TemplateType
        Dim RetVal As Boolean
        RetVal = ObjHelp1.PopulateControls(1, "Template Help", 1, Trim(StrDefText), True)
        If RetVal = True Then ObjHelp1.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                coll.Ret = True
                ' Cells are read by column name here, so the SELECT order may change, but the
                ' aliases must stay as these names.
                coll.TemplateId = Val(HelpDT.Rows(0).Item("Terms_Template_Id"))
                coll.TemplateName = Trim(HelpDT.Rows(0).Item("Terms_TemplateName"))
                coll.j = Trim(HelpDT.Rows(0).Item("TemplateType"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return coll
    End Function

    ''' <summary>
    ''' Lists distinct yarn PO headers from the table or view named by StrTblName, filtered by
    ''' StrCond. It fills the PO, company and supplier parts of an IPONoType from row 0 of HelpDT.
    ''' </summary>
    Public Function YarnPoNoHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(5)
        ReDim StrColCap(5)
        ReDim StrColWidth(5)

        StrColName(0) = "YarnPoId"
        StrColName(1) = "YarnPoNo"
        StrColName(2) = "CompanyId"
        StrColName(3) = "Company"
        StrColName(4) = "VendorId"
        StrColName(5) = "Supplier"

        StrColCap(0) = "YarnPoId"
        StrColCap(1) = "YarnPoNo"
        StrColCap(2) = "CompanyId"
        StrColCap(3) = "Company"
        StrColCap(4) = "VendorId"
        StrColCap(5) = "Supplier"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100

        ' StrTblName goes straight into FROM. DISTINCT makes rows that repeat all six values
        ' appear once, and the newest PO ids are listed first.
        HelpQry = " Select Distinct YarnPoId,YarnPoNo,CompanyId,Company,VendorId,Supplier  from  " & StrTblName _
                      & " Where 1=1  " & StrCond & " Order by YarnPoId Desc "
        Dim ObjHelp2 As New frmHelp
        Dim coll As New IPONoType
        Dim RetVal As Boolean

        RetVal = ObjHelp2.PopulateControls(0, "Yarn PoNo Help", 1, Trim(DefText), True)
        If RetVal = True Then ObjHelp2.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                coll.Ret = True
                coll.YarnPoId = Val(HelpDT.Rows(0).Item("YarnPoId"))
                ' YarnPoNo is taken through Val, so only its leading number is kept. For example,
                ' "123/A" gives 123, and a number that begins with a letter gives 0.
                coll.YarnPoNo = Val(HelpDT.Rows(0).Item("YarnPoNo"))
                coll.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                coll.Company = Trim(HelpDT.Rows(0).Item("Company"))
                coll.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                coll.Supplier = Trim(HelpDT.Rows(0).Item("Supplier"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return coll

    End Function

    ''' <summary>
    ''' Lists the distinct vendors in StrTblName and returns only VendorId and Supplier in an
    ''' IPONoType. The other fields of that type keep their defaults.
    ''' </summary>
    Public Function SupplierHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)

        StrColName(0) = "VendorId"
        StrColName(1) = "Supplier"

        StrColCap(0) = "VendorId"
        StrColCap(1) = "Supplier"
        ' Here the vendor id column gets a width of 100, while the other lookups give their id
        ' columns a width of 0.
        StrColWidth(0) = 100
        StrColWidth(1) = 420


        ' Vendors are ordered by id, highest first, not by name.
        HelpQry = " Select Distinct VendorId,Supplier  from  " & StrTblName _
                       & " Where 1=1  " & StrCond & " Order by VendorId Desc "
        Dim ObjHelp2 As New frmHelp
        Dim coll As New IPONoType
        Dim RetVal As Boolean

        RetVal = ObjHelp2.PopulateControls(0, "Supplier Help", 1, Trim(DefText), True)
        If RetVal = True Then ObjHelp2.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                coll.Ret = True
                coll.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                coll.Supplier = Trim(HelpDT.Rows(0).Item("Supplier"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return coll

    End Function

    ''' <summary>
    ''' Lists the distinct buyers in StrTblName filtered by StrCond and returns BuyerId and Buyer in
    ''' an IPONoType, with every other field left at its default.
    ''' </summary>
    Public Function BuyerHelpRet(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)

        StrColName(0) = "BuyerId"
        StrColName(1) = "Buyer"

        StrColCap(0) = "BuyerId"
        StrColCap(1) = "Buyer"

        ' The buyer id column gets a width of 0 while the name column gets a width of 420.
        StrColWidth(0) = 0
        StrColWidth(1) = 420


        HelpQry = " Select Distinct BuyerId,Buyer  from  " & StrTblName _
                      & " Where 1=1  " & StrCond & " Order by BuyerId Desc "
        Dim ObjHelp2 As New frmHelp
        Dim coll As New IPONoType
        Dim RetVal As Boolean

        ' This lookup passes 1 as the first argument to PopulateControls, where the PO and
        ' supplier lookups pass 0.
        RetVal = ObjHelp2.PopulateControls(1, "Buyer Help", 1, Trim(DefText), True)
        If RetVal = True Then ObjHelp2.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                coll.Ret = True
                coll.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                coll.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return coll

    End Function
    ''' <summary>
    ''' Lists distinct trim PO rows from StrTblName with company, buyer, IPO, style and supplier,
    ''' and returns all ten values from row 0 of HelpDT.
    ''' </summary>
    Public Function PoNoHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)

        StrColName(0) = "TrimPoId"
        StrColName(1) = "TrimPoNo"
        StrColName(2) = "CompanyId"
        StrColName(3) = "Company"
        StrColName(4) = "BuyerID"
        StrColName(5) = "Buyer"
        StrColName(6) = "IpoNo"
        StrColName(7) = "Style"
        StrColName(8) = "VendorId"
        StrColName(9) = "Supplier"

        StrColCap(0) = "TrimPoId"
        StrColCap(1) = "TrimPoNo"
        StrColCap(2) = "CompanyId"
        StrColCap(3) = "Company"
        StrColCap(4) = "BuyerID"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "IpoNo"
        StrColCap(7) = "Style"
        StrColCap(8) = "VendorId"
        StrColCap(9) = "Supplier"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 100

        ' The ten selected columns match the ten entries of StrColName in order. StrCond needs a
        ' leading AND.
        HelpQry = " Select Distinct TrimPoId,TrimPoNo,CompanyId,Company,BuyerID,Buyer,IpoNo,Style,VendorId,Supplier  from  " & StrTblName _
                      & " Where 1=1  " & StrCond & " Order by TrimPoId Desc "
        Dim ObjHelp2 As New frmHelp
        Dim coll As New IPONoType
        Dim RetVal As Boolean

        RetVal = ObjHelp2.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True)
        If RetVal = True Then ObjHelp2.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                coll.Ret = True
                coll.TrimPoId = Val(HelpDT.Rows(0).Item("TrimPoId"))
                ' TrimPoNo and IpoNo go through Val, so only their leading digits survive, as in
                ' "45-B" giving 45.
                coll.TrimPoNo = Val(HelpDT.Rows(0).Item("TrimPoNo"))
                coll.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                coll.Company = Trim(HelpDT.Rows(0).Item("Company"))
                coll.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                coll.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                coll.IpoNo = Val(HelpDT.Rows(0).Item("IpoNo"))
                coll.Style = Trim(HelpDT.Rows(0).Item("Style"))
                coll.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                coll.Supplier = Trim(HelpDT.Rows(0).Item("Supplier"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return coll

    End Function
End Class
