Imports ADODB
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Fills the column arrays and HelpQry for sample cut slip headers, opens frmHelp, then copies
    ''' the first row of HelpDT into a SampleCutSlipType. StrColName, StrColCap, StrColWidth,
    ''' HelpQry and HelpDT are not declared in this method, so each help call overwrites whatever
    ''' the previous one left there. HelpDT is read only after the dialog has been disposed.
    ''' </summary>
    Public Function SampleCutSlipHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As SampleCutSlipType
        Dim Help As frmHelp
        Dim Ret As SampleCutSlipType
        ' An upper bound of 15 gives 16 slots, indexes 0 to 15, and the lines below fill 0 to 14.
        ' Name, caption and width for one column share the same index in all three arrays, so an
        ' added column has to be added at the same index in each.
        ReDim StrColName(15), StrColCap(15), StrColWidth(15)
        StrColName(0) = "SCutSlipNo"
        StrColName(1) = "SCutSlipId"
        StrColName(2) = "SCutslipDate"
        StrColName(3) = "BuyerId"
        StrColName(4) = "Buyer"
        StrColName(5) = "STypeId"
        StrColName(6) = "SampleType"
        StrColName(7) = "StylishId"
        StrColName(8) = "Style"
        StrColName(9) = "GarmentId"
        StrColName(10) = "Garment"
        StrColName(11) = "Company_id"
        StrColName(12) = "Company"
        StrColName(13) = "Fiscal_Year"
        StrColName(14) = "BoxNo"
        StrColCap(0) = "SCutSlipNo"
        StrColCap(1) = "SCutSlipId"
        StrColCap(2) = "SCutslipDate"
        StrColCap(3) = "BuyerId"
        StrColCap(4) = "Buyer"
        StrColCap(5) = "STypeId"
        StrColCap(6) = "SampleType"
        StrColCap(7) = "StylishId"
        StrColCap(8) = "Style"
        StrColCap(9) = "GarmentId"
        StrColCap(10) = "Garment"
        StrColCap(11) = "Company_id"
        StrColCap(12) = "Company"
        StrColCap(13) = "Fiscal_Year"
        StrColCap(14) = "BoxNo"
        ' Each Id column gets width 0, and the readable column that follows it gets 100. Only the
        ' slip number, date, names, fiscal year and box number are given a width.
        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 70
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 100
        StrColWidth(14) = 100

        ' Left outer joins keep every cut slip header even when its buyer, sample type, fabric
        ' row, garment or company has no match. StylishId, Style and BoxNo are wrapped in isnull,
        ' so they come back as 0 or empty text rather than NULL. Style 103 formats the date as
        ' dd/mm/yyyy text, so SCutslipDate reaches the result as a string, not a date. The
        ' trailing "where 1=1 " lets strCond be appended unchanged.
        HelpQry = " Select SC.SCutSlipNo,SC.SCutSlipId,Convert(Varchar(10),SC.SCutslipDate,103)as SCutslipDate,SC.BuyerId as BuyerId,B.Buyer as Buyer,STM.STypeId,STM.SampleType, " & _
                  "isnull(SC.StylishId,0) as StylishId ,isnull(SM.Style,'') as Style,G.GarmentId,G.Garment,SC.Company_id,CM.Company,SC.Fiscal_Year,isnull(SC.BoxNo,'') as BoxNo from tblSample_CutSlipHdr as SC " & _
                  "Left Outer Join TblBuyerMst as B  on B.BuyerId=Sc.BuyerId  Left Outer Join tblSampleTypeMst as STM on STM.STypeId=SC.STypeId " & _
                  "Left Outer Join tblFabricRecDtl as SM on SM.FabRecDtlid=SC.StylishId  Left Outer Join tblGarmentMst as G  on G.GarmentId=SC.GarmentID Left Outer Join TblCompanyMst as CM on CM.CompanyId=SC.Company_id where 1=1 "

        ' strCond goes straight after "where 1=1 ", so it must start with And or Or, for example "
        ' And SC.Company_id=2 ". An empty string leaves the query unfiltered.
        If Len(strCond) > 0 Then
            HelpQry = HelpQry & strCond
        End If
        ' Ordering by SCutSlipNo descending puts the highest slip numbers first.
        HelpQry = HelpQry & " Order by SC.SCutSlipNo Desc"
        Help = New Target.frmHelp
        ' The dialog opens only when PopulateControls returns True. When it returns False, the
        ' code still goes on to read HelpDT.
        If Help.PopulateControls(0, "Sample Cut Slip Help", 1, Trim(StrDefText), True) Then
            Help.ShowDialog()
        End If
        ' Dispose runs whether or not the dialog was shown. The selection is read afterwards from
        ' HelpDT, not from the form.
        Help.Dispose()
        Try
            ' Only row 0 is read. With no row, no field is set and Ret is returned as declared, so
            ' callers should test Ret.Ret before using the other fields.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' Val turns the id and number columns into numbers, while the text columns are
                ' copied as they are. A DataRow lookup by name ignores case when only one column
                ' matches, so "BuyerID" finds the BuyerId column.
                Ret.SCutSlipNo = Val(HelpDT.Rows(0).Item("SCutSlipNo"))
                Ret.SCutSlipId = Val(HelpDT.Rows(0).Item("SCutSlipId"))
                Ret.SCutslipDate = HelpDT.Rows(0).Item("SCutslipDate")
                Ret.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                Ret.Buyer = HelpDT.Rows(0).Item("Buyer")
                Ret.STypeId = Val(HelpDT.Rows(0).Item("STypeId"))
                Ret.SampleType = HelpDT.Rows(0).Item("SampleType")
                Ret.StylishId = Val(HelpDT.Rows(0).Item("StylishId"))
                Ret.Style = HelpDT.Rows(0).Item("Style")
                Ret.GarmentId = Val(HelpDT.Rows(0).Item("GarmentId"))
                Ret.Garment = HelpDT.Rows(0).Item("Garment")
                Ret.Company_id = Val(HelpDT.Rows(0).Item("Company_id"))
                Ret.Company = HelpDT.Rows(0).Item("Company")
                Ret.Fiscal_Year = HelpDT.Rows(0).Item("Fiscal_Year")
                Ret.BoxNo = HelpDT.Rows(0).Item("BoxNo")
            End If
        Catch ex As Exception
            ' Fields assigned before the failing line keep their values, so Ret.Ret = False is the
            ' sign of failure to test. The message box shows the full exception text.
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Follows the same flow as SampleCutSlipHelp, but for sample dispatch headers. The 20 columns
    ''' set up below match the select list, frmHelp opens with the title "Sample Dispatch Help", and
    ''' the first row of HelpDT fills a SampleDispatchType.
    ''' </summary>
    Public Function SampleDispatchHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As SampleDispatchType
        Dim Help As frmHelp
        Dim Ret As SampleDispatchType
        ' An upper bound of 20 gives 21 slots, and indexes 0 to 19 are filled.
        ReDim StrColName(20), StrColCap(20), StrColWidth(20)
        StrColName(0) = "DispatchNo"
        StrColName(1) = "DispatchId"
        StrColName(2) = "DispatchDate"
        StrColName(3) = "DispatchToId"
        StrColName(4) = "DispatchTo"
        StrColName(5) = "SCutSlipId"
        StrColName(6) = "SCutSlipNo"
        StrColName(7) = "BuyerId"
        StrColName(8) = "Buyer"
        StrColName(9) = "STypeId"
        StrColName(10) = "SampleType"
        StrColName(11) = "SeasonId"
        StrColName(12) = "Season"
        StrColName(13) = "StyleId"
        StrColName(14) = "Style"
        StrColName(15) = "GarmentId"
        StrColName(16) = "Garment"
        StrColName(17) = "Company_id"
        StrColName(18) = "Company"
        StrColName(19) = "Fiscal_Year"
        StrColCap(0) = "DispatchNo"
        StrColCap(1) = "DispatchId"
        StrColCap(2) = "DispatchDate"
        StrColCap(3) = "DispatchToId"
        StrColCap(4) = "DispatchTo"
        StrColCap(5) = "SCutSlipId"
        StrColCap(6) = "SCutSlipNo"
        StrColCap(7) = "BuyerId"
        StrColCap(8) = "Buyer"
        StrColCap(9) = "STypeId"
        StrColCap(10) = "SampleType"
        StrColCap(11) = "SeasonId"
        StrColCap(12) = "Season"
        StrColCap(13) = "StyleId"
        StrColCap(14) = "Style"
        StrColCap(15) = "GarmentId"
        StrColCap(16) = "Garment"
        StrColCap(17) = "Company_id"
        StrColCap(18) = "Company"
        StrColCap(19) = "Fiscal_Year"
        ' Width 0 goes to every Id column at the odd indexes 1 to 17. The number, date and name
        ' columns get 60, 70 or 100.
        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 70
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        StrColWidth(17) = 0
        StrColWidth(18) = 100
        StrColWidth(19) = 100

        ' DispatchTo is a name from TblBuyerMst, joined on DispatchToId. Buyer, sample type,
        ' season, style and garment text are taken from columns stored on the dispatch header
        ' itself; only the cut slip number and company name come through joins. DispatchDate is
        ' not passed through Convert, unlike the dates in the other queries here.
        HelpQry = " Select DH.DispatchNo,DH.DispatchId,DH.DispatchDate,DH.DispatchToId,DT.Buyer as DispatchTo,DH.SCutSlipId, SH.SCutSlipNo ," & _
                  "DH.BuyerId,DH.Buyer,DH.STypeId,DH.SampleType,DH.SeasonId,DH.Season,DH.StyleId,DH.Style,DH.GarmentId,DH.GarmentDescription as Garment,DH.Company_id,CM.Company,DH.Fiscal_Year  from tblSample_DispatchHdr as DH " & _
                  "Left Outer Join TblBuyerMst as DT  on DT.BuyerId=DH.DispatchToId Left Outer Join tblSample_CutSlipHdr as SH on SH.SCutSlipId=DH.SCutSlipId " & _
                  "Left Outer Join TblCompanyMst as CM on CM.CompanyId=DH.Company_id where 1=1"

        ' The query text ends in "1=1" with no trailing space, so strCond must bring its own
        ' leading space, as in " And DH.Company_id=2".
        If Len(strCond) > 0 Then
            HelpQry = HelpQry & strCond
        End If
        HelpQry = HelpQry & " Order by DH.DispatchNo Desc"
        Help = New Target.frmHelp
        If Help.PopulateControls(0, "Sample Dispatch Help", 1, Trim(StrDefText), True) Then
            Help.ShowDialog()
        End If
        Help.Dispose()
        Try
            ' As in SampleCutSlipHelp, only row 0 is read and Ret.Ret is the flag callers test.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.DispatchNo = Val(HelpDT.Rows(0).Item("DispatchNo"))
                Ret.DispatchId = Val(HelpDT.Rows(0).Item("DispatchId"))
                Ret.DispatchDate = HelpDT.Rows(0).Item("DispatchDate")
                Ret.DispatchToId = Val(HelpDT.Rows(0).Item("DispatchToId"))
                Ret.DispatchTo = HelpDT.Rows(0).Item("DispatchTo")
                Ret.SCutSlipId = Val(HelpDT.Rows(0).Item("SCutSlipId"))
                Ret.SCutSlipNo = Val(HelpDT.Rows(0).Item("SCutSlipNo"))
                Ret.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                Ret.Buyer = HelpDT.Rows(0).Item("Buyer")
                Ret.STypeId = Val(HelpDT.Rows(0).Item("STypeId"))
                Ret.SampleType = HelpDT.Rows(0).Item("SampleType")
                Ret.SeasonId = Val(HelpDT.Rows(0).Item("SeasonId"))
                Ret.Season = HelpDT.Rows(0).Item("Season")
                Ret.StyleId = Val(HelpDT.Rows(0).Item("StyleId"))
                Ret.Style = HelpDT.Rows(0).Item("Style")
                Ret.GarmentId = Val(HelpDT.Rows(0).Item("GarmentId"))
                Ret.Garment = HelpDT.Rows(0).Item("Garment")
                Ret.Company_id = Val(HelpDT.Rows(0).Item("Company_id"))
                Ret.Company = HelpDT.Rows(0).Item("Company")
                Ret.Fiscal_Year = HelpDT.Rows(0).Item("Fiscal_Year")
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Looks up sample headers that have assortment rows and fills a SampleType from the chosen
    ''' row. It sets up the shared column arrays, HelpQry and HelpDT in the same way as the methods
    ''' above.
    ''' </summary>
    Public Function SampleAssortHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As SampleType
        Dim Help As frmHelp
        Dim Ret As SampleType
        ReDim StrColName(16), StrColCap(16), StrColWidth(16)
        ' An upper bound of 16 gives 16 filled slots, 0 to 15. The captions at 2 and 8 ("SampDt",
        ' "GarmentId") differ from the column names.
        StrColName(0) = "SamplesNo"
        StrColName(1) = "SampNo"
        StrColName(2) = "SampDate"
        StrColName(3) = "Company"
        StrColName(4) = "CompanyID"
        StrColName(5) = "Buyer"
        StrColName(6) = "BuyerID"
        StrColName(7) = "Garment"
        StrColName(8) = "GarmentID"
        StrColName(9) = "OrderNo"
        StrColName(10) = "Style"
        StrColName(11) = "ArtNo"
        StrColName(12) = "Country"
        StrColName(13) = "CountryID"
        StrColName(14) = "JobNo"
        StrColName(15) = "JobDt"

        StrColCap(0) = "SamplesNo"
        StrColCap(1) = "SampNo"
        StrColCap(2) = "SampDt"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyID"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "BuyerID"
        StrColCap(7) = "Garment"
        StrColCap(8) = "GarmentId"
        StrColCap(9) = "OrderNo"
        StrColCap(10) = "Style"
        StrColCap(11) = "ArtNo"
        StrColCap(12) = "Country"
        StrColCap(13) = "CountryID"
        StrColCap(14) = "JobNo"
        StrColCap(15) = "JobDt"


        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 70
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        ' Both sides are lowered before the search, so " And S.BuyerID=5 " or " and s.buyerid=5 "
        ' both contain "buyerid" and set the Buyer column's width to 0. Any other condition leaves
        ' it at 100. The text is matched anywhere in strCond.
        If InStr(LCase(strCond), LCase("BuyerID")) <> 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 100
        End If

        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        ' Comma joins, with their conditions in the where clause, act as inner joins. A sample
        ' with no matching company, buyer, country, garment or tblSampleAssort row is therefore
        ' left out. Joining tblSampleAssort can give one row per assortment line of the same
        ' sample; because no column of A is selected, Distinct folds those copies into one row per
        ' sample.
        HelpQry = " Select Distinct S.SamplesNo,S.SampNo,Convert(Varchar(10),S.SampDate,103)as SampDate,C.Company as Company,C.CompanyId as CompanyID,B.Buyer as Buyer,B.BuyerID as BuyerID," & _
                    "G.Garment,G.GarmentID, S.OrderNo, S.Style,S.ArtNo,Co.Country,Co.CountryID,S.JobNo,convert(varchar(10),s.JobDate,103) as JobDt " & _
                  "from tblSampleHdr S,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G," & _
                  "TblCountryMst Co,tblSampleAssort A   Where 1=1 And C.CompanyID=S.CompId And B.BuyerID=S.BuyerID And Co.CountryID=S.CountryID " & _
                  "And G.GarmentID=S.GarmentID And A.SampNo=S.SampNo "

        ' strCond is appended after the join conditions and before the Order by, so it must begin
        ' with " And ".
        If Len(strCond) > 0 Then
            HelpQry = HelpQry & strCond
        End If
        HelpQry = HelpQry & " Order by S.SampNo Desc"
        Help = New Target.frmHelp
        If Help.PopulateControls(0, "Sample Help", 1, Trim(StrDefText), True) Then
            Help.ShowDialog()
        End If
        Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' No Val is used here, so values are copied as the query returns them. JobDt
                ' arrives already formatted as dd/mm/yyyy text and is only trimmed. "JobDT"
                ' matches the JobDt column because the name lookup ignores case.
                Ret.SampSNo = HelpDT.Rows(0).Item("SamplesNo")
                Ret.SampNo = HelpDT.Rows(0).Item("SampNo")
                Ret.SampDt = HelpDT.Rows(0).Item("SampDate")
                Ret.Company = HelpDT.Rows(0).Item("Company")
                Ret.CompanyID = HelpDT.Rows(0).Item("CompanyID")
                Ret.Buyer = HelpDT.Rows(0).Item("Buyer")
                Ret.BuyerID = HelpDT.Rows(0).Item("BuyerID")
                Ret.Garment = HelpDT.Rows(0).Item("Garment")
                Ret.GarmentId = HelpDT.Rows(0).Item("GarmentId")
                Ret.OrderNo = HelpDT.Rows(0).Item("OrderNo")
                Ret.Style = HelpDT.Rows(0).Item("Style")
                Ret.Country = HelpDT.Rows(0).Item("Country")
                Ret.CountryId = HelpDT.Rows(0).Item("CountryId")
                Ret.ArtNo = HelpDT.Rows(0).Item("ArtNo")
                Ret.JobNo = HelpDT.Rows(0).Item("JobNo")
                Ret.jobDt = Trim(HelpDT.Rows(0).Item("JobDT"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    ''' <summary>
    ''' Key filter for numeric text boxes. It returns True when the pressed key should be rejected
    ''' and False when it may pass. inputStr is read as the existing text, and Decimals is the
    ''' number of digits allowed after the point.
    ''' </summary>
    Public Function CheckNumber(ByVal inputStr As String, ByVal Decimals As Int16, ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean

        Dim validKeys As Object
        validKeys = "1234567890."

        ' Backspace is allowed before any other test, so deleting still works once the decimal
        ' limit is reached.
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Back Then ' To allow BackSpace
            Return (False)
        ElseIf InStr(validKeys, e.KeyChar) < 1 Then ' To disallow everything but digits and .
            Return (True)
        ElseIf (Decimals = 0) And (e.KeyChar = ".") Then ' To disallow period when Decimals = 0
            Return (True)
        ElseIf (e.KeyChar = ".") And InStr(inputStr, ".") > 0 Then
            ' To disallow typing two periods. Allow only one period to be typed into the text box
            Return (True)
        Else
            If e.KeyChar = "-" Then
                If InStr(inputStr, "-") > 0 Then ' No two '-' to allow
                    e.Handled = True
                    Return (True)
                End If
            End If
            ' Counts the characters after the first point and rejects the key once that count
            ' reaches Decimals. With Decimals = 2, "12.3" has 1 character after the point and 1 >
            ' 1 is false, so the key passes. "12.34" has 2, and 2 > 1 is true, so the key is
            ' rejected. The whole existing text is checked, not the caret position, so once the
            ' limit is reached a digit typed before the point is rejected too.
            If InStr(inputStr, ".") > 0 Then
                If Trim(Len(Mid(inputStr, InStr(inputStr, ".") + 1))) > (Decimals - 1) Then
                    Return (True)
                End If
            End If
            ' On these paths only the returned value carries the decision, so the calling KeyPress
            ' handler needs to copy it into e.Handled.
            Return (False)
        End If


    End Function
End Class
