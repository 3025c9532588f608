' Opens a modal lookup for processes, enquiries, patterns or samples and returns the picked record
' as a structure. Each function fills the class-level arrays StrColName, StrColCap and StrColWidth
' and the SQL text HelpQry. It then creates a frmHelp, calls PopulateControls, and shows the
' dialog only when that call returns True. Afterwards it reads the first row of the shared HelpDT
' table and copies it into the return value, with Ret set to True. Option Strict Off lets the
' Object cells be assigned to typed fields without casts, so a mismatch such as a DBNull cell
' fails only at run time.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Looks up a row of tblProcessMst. StrDefText is trimmed and passed to the help form as its
    ''' starting text. When nothing is picked, the returned structure has Ret False and every other
    ''' field left at its default.
    ''' </summary>
    Public Function ProcessMstHelp(Optional ByVal StrDefText As String = "") As ProcessMstType
        Dim ProcessMstVar As ProcessMstType

        ' ReDim to 15 gives slots 0 to 15. That is sixteen entries, one per column in the SELECT,
        ' so index i in all three arrays describes the i-th query column.
        ReDim StrColName(15)
        ReDim StrColCap(15)
        ReDim StrColWidth(15)

        StrColName(0) = "ProcessId" : StrColName(1) = "Process" : StrColName(2) = "ShCode" : StrColName(3) = "Type" : StrColName(4) = "JobWork" : StrColName(5) = "POAllow" : StrColName(6) = "RecAllow"
        StrColName(7) = "IssueAllow" : StrColName(8) = "SpecName" : StrColName(9) = "PoName" : StrColName(10) = "RecName" : StrColName(11) = "RetName" : StrColName(12) = "QcName" : StrColName(13) = "IssName"
        StrColName(14) = "PoApp" : StrColName(15) = "GarmentType"

        StrColCap(0) = "Process Id" : StrColCap(1) = "Process" : StrColCap(2) = "Short Code" : StrColCap(3) = "Type" : StrColCap(4) = "JobWork" : StrColCap(5) = "POAllow" : StrColCap(6) = "RecAllow" : StrColCap(7) = "IssueAllow" : StrColCap(8) = "SpecName" : StrColCap(9) = "PoName"
        StrColCap(10) = "RecName" : StrColCap(11) = "RetName" : StrColCap(12) = "QcName" : StrColCap(13) = "IssName" : StrColCap(14) = "PoApp" : StrColCap(15) = "Garment Type"

        ' Only Process, ShCode and Type get a nonzero width. The ID and the flag and name columns
        ' are fetched at width 0 so they can still be copied into the result.
        StrColWidth(0) = 0 : StrColWidth(1) = 180 : StrColWidth(2) = 180 : StrColWidth(3) = 160 : StrColWidth(4) = 0 : StrColWidth(5) = 0 : StrColWidth(6) = 0 : StrColWidth(7) = 0
        StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0

        ' The CASE expressions turn codes into text before the grid sees them. Type 'F' becomes
        ' Fabric, 'T' becomes Trim, and any other value, including NULL, becomes Yarn. JobWork and
        ' PoApp give Yes only for 'Y', so 'N' or NULL both show as No.
        HelpQry = "Select ProcessId,Process,ShCode, (Case when type='F' then 'Fabric' Else(Case When Type = 'T' then 'Trim' Else 'Yarn' End ) End) as Type, (Case when JobWork='Y' then 'Yes' Else 'No' End) as JobWork, " & _
            "POAllow,RecAllow,IssueAllow,SpecName,PoName,RecName,RetName,QcName,IssName, (Case when PoApp='Y' then 'Yes' Else 'No' End) as PoApp,GarmentType From tblProcessMst"

        Dim objhelp As New frmHelp
        Dim bln As Boolean
        ' When PopulateControls returns False the dialog is skipped. HelpDT is still read below,
        ' so the result then depends on whatever that table holds.
        bln = objhelp.PopulateControls(1, "Process Help", 1, Trim(StrDefText), True)
        If bln = True Then objhelp.ShowDialog()
        Try
            ' An empty HelpDT means no selection. The function skips the copy and returns the
            ' structure untouched.
            If HelpDT.Rows.Count <> 0 Then
                ProcessMstVar.Ret = True
                ' Cells are read by name, so these names must match the aliases in HelpQry.
                ' Renaming a query column without changing the name here makes the lookup throw.
                ProcessMstVar.ProcessId = HelpDT.Rows(0)("ProcessId")
                ProcessMstVar.Process = HelpDT.Rows(0)("Process")
                ProcessMstVar.ShCode = HelpDT.Rows(0)("ShCode")
                ProcessMstVar.Type = HelpDT.Rows(0)("Type")
                ProcessMstVar.JobWork = HelpDT.Rows(0)("JobWork")
                ProcessMstVar.POAllow = HelpDT.Rows(0)("PoAllow")
                ProcessMstVar.RecAllow = HelpDT.Rows(0)("RecAllow")
                ProcessMstVar.IssueAllow = HelpDT.Rows(0)("IssueAllow")
                ProcessMstVar.SpecName = HelpDT.Rows(0)("SpecName")

                ProcessMstVar.POName = HelpDT.Rows(0)("POName")
                ProcessMstVar.RecName = HelpDT.Rows(0)("RecName")
                ProcessMstVar.RetName = HelpDT.Rows(0)("RetName")
                ProcessMstVar.QcName = HelpDT.Rows(0)("QcName")
                ProcessMstVar.IssName = HelpDT.Rows(0)("IssName")
                ProcessMstVar.PoApp = HelpDT.Rows(0)("PoApp")
                ProcessMstVar.GarmentType = HelpDT.Rows(0)("GarmentType")

            End If
        Catch ex As Exception
            ' Ret is set before the field copies. If a copy throws, for example on a NULL cell,
            ' the message appears and the caller still gets Ret True, with the fields after the
            ' failing one left at their defaults.
            MsgBox(ex.ToString)
        End Try
        ' The form is disposed only after HelpDT has been read, because HelpDT is class-level and
        ' outlives the form.
        objhelp.Dispose()
        Return ProcessMstVar


    End Function


    ''' <summary>
    ''' Looks up an enquiry joined to its company, buyer, country and garment masters, newest EnqNo
    ''' first. strCond is pasted straight after the join conditions, so it must start with a space
    ''' and And, for example " And E.CompanyID=3".
    ''' </summary>
    Public Function EnqHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As EnqType
        ReDim StrColName(22)
        ReDim StrColCap(22)
        ReDim StrColWidth(22)

        StrColName(0) = "EnqSno" : StrColName(1) = " EnqNo " : StrColName(2) = " EnqDt " : StrColName(3) = " OrderNo" : StrColName(4) = " Style" : StrColName(5) = " ArtNo" : StrColName(6) = " Garment" : StrColName(7) = " GarmentID" : StrColName(8) = " Co.Country" : StrColName(9) = " CountryID" : StrColName(10) = " Buyer " : StrColName(11) = " BuyerID " : StrColName(12) = " Company " : StrColName(13) = " CompanyID " : StrColName(14) = "AppxDelDt" : StrColName(15) = "Appxqty" : StrColName(16) = "QtyUnit" : StrColName(17) = "Fsource" : StrColName(18) = "Tsource" : StrColName(19) = "Remarks" : StrColName(20) = "Fabric" : StrColName(21) = "Status"

        StrColCap(0) = "EnqNo" : StrColCap(1) = "EnqNo" : StrColCap(2) = "EnqDt" : StrColCap(3) = " OrderNo" : StrColCap(4) = " Style" : StrColCap(5) = " Art No." : StrColCap(6) = " Garment" : StrColCap(7) = " GarmentID" : StrColCap(8) = " Country" : StrColCap(9) = " CountryID" : StrColCap(10) = " Buyer " : StrColCap(11) = " BuyerID " : StrColCap(12) = " Company " : StrColCap(13) = " CompanyID " : StrColCap(14) = "AppxDelDt" : StrColCap(15) = "Appxqty" : StrColCap(16) = "QtyUnit" : StrColCap(17) = "Fabric Source" : StrColCap(18) = "Trim source" : StrColCap(19) = "Remarks" : StrColCap(20) = "Fabric" : StrColCap(21) = "Status"

        StrColWidth(0) = 60 : StrColWidth(1) = 0 : StrColWidth(2) = 70 : StrColWidth(3) = 100 : StrColWidth(4) = 70 : StrColWidth(5) = 100 : StrColWidth(6) = 80 : StrColWidth(7) = 0 : StrColWidth(8) = 80 : StrColWidth(9) = 0

        ' The test is case-insensitive. With strCond " and e.buyerid=7", LCase gives a match, so
        ' the Buyer column width is 0, since the buyer is already fixed by the filter. The Company
        ' test below works the same way.
        If InStr(LCase(strCond), LCase("BuyerID")) <> 0 Then StrColWidth(10) = 0 Else StrColWidth(10) = 80
        StrColWidth(11) = 0
        If InStr(LCase(strCond), LCase("CompanyID")) <> 0 Then StrColWidth(12) = 0 Else StrColWidth(12) = 80
        StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0
        StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 0
        StrColWidth(21) = 0


        ' This limits the rows to the logged-in user's buyers. strBuyerIds is pasted after IN, so
        ' it must already be a parenthesised list of IDs.
        If blnChkBuyerLog = True Then
            strCond = strCond & " And B.BuyerId in " & gblUserDet.strBuyerIds
        End If


        ' EnqDt uses CONVERT style 103, which gives dd/mm/yyyy text. The select-list order is
        ' relied on below, where cells are read by position: 0 is EnqsNo, 10 is Buyer, 12 is
        ' Company, and so on.
        HelpQry = "  Select E.EnqsNo,E.EnqNo as EnqNo,convert(char(10),E.EnqDt,103) as EnqDt,OrderNo, Style,ArtNo,G.Garment,G.GarmentID, " & _
                    "Co.Country,Co.CountryID,B.Buyer as Buyer,B.BuyerID as BuyerID,C.Company as Company,C.CompanyId as CompanyID, " & _
                    "E.AppxDelDt,E.AppxQty,E.Qtyunit,E.FSource,E.TSource,E.Remarks,E.Fabric,E.status   From tblEnqHdr E,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G,TblCountryMst Co    " & _
                    "Where C.CompanyID=E.CompanyId And B.BuyerID=E.BuyerID And Co.CountryID=E.CountryID And " & _
                    "G.GarmentID=E.GarmentID " & strCond & " Order by E.EnqNo Desc"

        Dim bln As Boolean
        Dim objHelp As New frmHelp
        ' lblLog is shown only when the buyer restriction was added to the query.
        If blnChkBuyerLog = True Then
            objHelp.lblLog.Visible = True
        Else
            objHelp.lblLog.Visible = False
        End If

        bln = objHelp.PopulateControls(0, "Enquiry Help", 1, Trim(StrDefText), True)
        If bln = True Then objHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                EnqHelp.Ret = True
                ' EnqsNo goes through Val, so it is parsed as a number. Every other field is read
                ' by position and must keep the order of the SELECT list. Inserting a column in
                ' the query shifts every later index.
                EnqHelp.EnqsNo = Val(HelpDT.Rows(0)("EnqSNo"))
                EnqHelp.EnqNo = HelpDT.Rows(0)(1)
                EnqHelp.EnqDt = HelpDT.Rows(0)(2)
                EnqHelp.Company = HelpDT.Rows(0)(12)
                EnqHelp.CompanyID = HelpDT.Rows(0)(13)
                EnqHelp.Buyer = HelpDT.Rows(0)(10)
                EnqHelp.BuyerID = HelpDT.Rows(0)(11)
                EnqHelp.Garment = HelpDT.Rows(0)(6)
                EnqHelp.GarmentId = HelpDT.Rows(0)(7)
                EnqHelp.OrderNo = HelpDT.Rows(0)(3)
                EnqHelp.Style = HelpDT.Rows(0)(4)
                EnqHelp.Country = HelpDT.Rows(0)(8)
                EnqHelp.CountryId = HelpDT.Rows(0)(9)
                EnqHelp.ApxdelDt = HelpDT.Rows(0)(14)
                EnqHelp.ApxQty = HelpDT.Rows(0)(15)
                EnqHelp.QtyUnit = HelpDT.Rows(0)(16)
                EnqHelp.FSource = HelpDT.Rows(0)(17)
                EnqHelp.Tsource = HelpDT.Rows(0)(18)
                EnqHelp.Remarks = HelpDT.Rows(0)(19)
                EnqHelp.Fabric = HelpDT.Rows(0)(20)
                EnqHelp.status = HelpDT.Rows(0)(21)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function



    ''' <summary>
    ''' Looks up a pattern header with the same master joins as the enquiry lookup, newest PatternNo
    ''' first. The caller's condition is appended as-is after the join conditions.
    ''' </summary>
    Public Function PatHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As PatType
        ReDim StrColName(11)
        ReDim StrColCap(11)
        ReDim StrColWidth(11)

        StrColName(0) = "PatternNo" : StrColName(1) = "PatternDate" : StrColName(2) = "Company" : StrColName(3) = "CompanyID" : StrColName(4) = "Buyer" : StrColName(5) = "BuyerID"
        StrColName(6) = "Garment" : StrColName(7) = "GarmentID" : StrColName(8) = "OrderNo" : StrColName(9) = "Style" : StrColName(10) = "Country" : StrColName(11) = "CountryID"

        StrColCap(0) = "PatNo" : StrColCap(1) = "PatDt" : StrColCap(2) = "Company" : StrColCap(3) = "CompanyID" : StrColCap(4) = "Buyer" : StrColCap(5) = "BuyerID"
        StrColCap(6) = "Garment" : StrColCap(7) = "GarmentId" : StrColCap(8) = "OrderNo" : StrColCap(9) = "Style" : StrColCap(10) = "Country" : StrColCap(11) = "CountryID"


        StrColWidth(0) = 60 : StrColWidth(1) = 70
        ' This checks for CompID, the pattern table's column name, rather than CompanyID. A filter
        ' written as " And P.CompId=2" therefore hides the Company column.
        If InStr(LCase(strCond), LCase("CompID")) <> 0 Then StrColWidth(2) = 0 Else StrColWidth(2) = 100
        StrColWidth(3) = 0
        If InStr(LCase(strCond), LCase("BuyerID")) <> 0 Then StrColWidth(4) = 0 Else StrColWidth(4) = 100
        StrColWidth(5) = 0 : StrColWidth(6) = 0 : StrColWidth(7) = 0
        StrColWidth(8) = 100 : StrColWidth(9) = 100 : StrColWidth(10) = 0 : StrColWidth(11) = 0


        HelpQry = " Select P.PatternNo as PatternNo,P.PatternDate as PatternDate,C.Company as Company,C.CompanyId as CompanyID," & _
                    "B.Buyer as Buyer,B.BuyerID as BuyerID,G.Garment,G.GarmentID, OrderNo, Style,Co.Country,Co.CountryID  " & _
                    "from tblPatternHdr P,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G,TblCountryMst Co   " & _
                    "Where 1=1 And C.CompanyID=P.CompId And B.BuyerID=P.BuyerID And Co.CountryID=P.CountryID And " & _
                    "G.GarmentID=P.GarmentID " & strCond & " Order by P.PatternNo Desc"

        ' Setting PatHelp to Nothing resets the return structure to its defaults, so Ret is False
        ' unless a row is copied below.
        PatHelp = Nothing
        Dim Objhelp As New frmHelp
        Dim bln As Boolean

        bln = Objhelp.PopulateControls(0, "Pattern Help", 1, Trim(StrDefText), True)
        If bln = True Then Objhelp.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                PatHelp.Ret = True
                PatHelp.PatNo = HelpDT.Rows(0)("PatternNo")
                PatHelp.PatDt = HelpDT.Rows(0)("PatternDate")
                PatHelp.Company = HelpDT.Rows(0)("Company")
                PatHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                PatHelp.Buyer = HelpDT.Rows(0)("Buyer")
                PatHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                PatHelp.Garment = HelpDT.Rows(0)("Garment")
                PatHelp.GarmentId = HelpDT.Rows(0)("GarmentId")
                PatHelp.OrderNo = HelpDT.Rows(0)("OrderNo")
                PatHelp.Style = HelpDT.Rows(0)("Style")
                PatHelp.Country = HelpDT.Rows(0)("Country")
                PatHelp.CountryId = HelpDT.Rows(0)("CountryId")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up a sample header, newest SampNo first, always restricted to the logged-in user's
    ''' buyers.
    ''' </summary>
    Public Function SampleHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As SampleType
        Dim SampleVar As SampleType
        ReDim StrColName(16)
        ReDim StrColCap(16)
        ReDim StrColWidth(16)

        StrColName(0) = "SamplesNo" : StrColName(1) = "SampNo" : StrColName(2) = "SampDate" : StrColName(3) = "Company" : StrColName(4) = "CompanyID" : StrColName(5) = "Buyer" : StrColName(6) = "BuyerID" : StrColName(7) = "Garment" : StrColName(8) = "GarmentID" : StrColName(9) = "OrderNo" : StrColName(10) = "Style" : StrColName(11) = "ArtNo" : StrColName(12) = "Season" : StrColName(13) = "SeasonId"
        StrColCap(0) = "SampNo" : StrColCap(1) = "SampNo" : StrColCap(2) = "SampDt" : StrColCap(3) = "Company" : StrColCap(4) = "CompanyID" : StrColCap(5) = "Buyer" : StrColCap(6) = "BuyerID" : StrColCap(7) = "Garment" : StrColCap(8) = "GarmentId" : StrColCap(9) = "OrderNo" : StrColCap(10) = "Style" : StrColCap(11) = "ArtNo" : StrColCap(12) = "Season" : StrColCap(13) = "SeasonId"

        StrColWidth(0) = 60 : StrColWidth(1) = 0 : StrColWidth(2) = 70
        ' Unlike the other lookups, this test is case-sensitive. A condition written " and
        ' s.buyerid=7" does not match "BuyerID", so the Buyer column keeps its width of 100.
        If InStr(strCond, "CompID") <> 0 Then StrColWidth(3) = 0 Else StrColWidth(3) = 100
        StrColWidth(4) = 0
        If InStr(strCond, "BuyerID") <> 0 Then StrColWidth(5) = 0 Else StrColWidth(5) = 100
        StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 100 : StrColWidth(10) = 100 : StrColWidth(11) = 100 : StrColWidth(12) = 100 : StrColWidth(13) = 0

        ' All the joins are inner joins, including the user, UOM, general-master and second season
        ' tables that add no columns. A sample row appears only if it has a match in every one of
        ' them. Season text comes from the SM alias.
        HelpQry = " Select S.SamplesNo,S.SampNo,Convert(Varchar(10),S.SampDate,103)as SampDate,C.Company as Company,C.CompanyId as CompanyID, B.Buyer as Buyer,B.BuyerID as BuyerID,G.Garment,G.GarmentID,S.OrderNo, S.Style,S.ArtNo,SM.Season,S.SeasonId  " & _
        " from tblSampleHdr S,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G, " & _
        " TblUsermst U,tblSeasonMst Ses,tblUomMst Uom,tblGenMst as K,tblSeasonMst as SM " & _
        " Where 1=1 And C.CompanyID=S.CompId And B.BuyerID=S.BuyerID And S.SeasonId=SM.SeasonId " & _
        " And G.GarmentID=S.GarmentID and S.UserId=U.UserId  " & _
        " and S.SeasonId=Ses.SeasonId and S.UOMId=Uom.UomId and S.SuppId=K.AccId"
        ' The condition is appended directly after "K.AccId", with no space added. It must
        ' therefore begin with a space, for example " And S.CompId=2".
        If Len(strCond) > 0 Then
            HelpQry = HelpQry & strCond
        End If
        ' The buyer restriction is added whatever strCond holds. strBuyerIds must therefore be a
        ' valid parenthesised list on every call, or the query text is invalid.
        HelpQry = HelpQry & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
        HelpQry = HelpQry & " Order by S.SampNo Desc"

        Dim bln As Boolean
        Dim objHelp As New frmHelp

        bln = objHelp.PopulateControls(0, "Sample Help", 1, Trim(StrDefText), True)
        If bln = True Then objHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                SampleVar.Ret = True
                ' SamplesNo is parsed with Val into a number. The other fields are read by column
                ' name and must match the aliases in HelpQry.
                SampleVar.SampSNo = Val(HelpDT.Rows(0)("SamplesNo"))
                SampleVar.SampNo = HelpDT.Rows(0)("SampNo")
                SampleVar.SampDt = HelpDT.Rows(0)("SampDate")
                SampleVar.Company = HelpDT.Rows(0)("Company")
                SampleVar.CompanyID = HelpDT.Rows(0)("CompanyID")
                SampleVar.Buyer = HelpDT.Rows(0)("Buyer")
                SampleVar.BuyerID = HelpDT.Rows(0)("BuyerID")
                SampleVar.Garment = HelpDT.Rows(0)("Garment")
                SampleVar.GarmentId = HelpDT.Rows(0)("GarmentId")
                SampleVar.OrderNo = HelpDT.Rows(0)("OrderNo")
                SampleVar.Style = HelpDT.Rows(0)("Style")
                SampleVar.Season = HelpDT.Rows(0)("Season")
                SampleVar.SeasonId = HelpDT.Rows(0)("SeasonId")
                SampleVar.ArtNo = HelpDT.Rows(0)("ArtNo")

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return SampleVar
    End Function

End Class
