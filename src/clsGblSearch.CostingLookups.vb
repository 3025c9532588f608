' Looks up costing records for the user to pick from. Each function fills the shared column-name,
' caption and width arrays and the HelpQry SQL text, opens a frmHelp dialog, then copies the first
' row of HelpDT into a Costtype value. Four tables are covered: CostHdr, preCostHdr,
' tblFactoryCostAmendHdr and preCostAmendHdr, each with its own column list. The caller's StrCond
' text is appended to the WHERE clause as raw SQL. The arrays and HelpQry are set before the
' dialog is created and HelpDT is read only after it returns, so each call overwrites what an
' earlier lookup left in them.
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Builds the lookup over CostHdr. strDefText is trimmed and passed to the dialog as its
    ''' starting text. StrCond must begin with a connector such as " And ..." because it is appended
    ''' directly after "Where 1=1". blnChkBuyerLog adds the user's buyer restriction.
    ''' </summary>
    Public Function CostingHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ' ReDim with upper bound 15 gives 16 slots, and indexes 0 to 14 are filled, one per
        ' selected column. Without Preserve, any earlier contents are discarded.
        ReDim StrColName(15), StrColCap(15), StrColWidth(15)
        StrColName(0) = "CostsNo"
        StrColName(1) = "CostNo"
        StrColName(2) = "CostDt"
        StrColName(3) = "Buyer"
        StrColName(4) = "Style"
        StrColName(5) = "Garment"
        StrColName(6) = "EnqRef"
        StrColName(7) = "ArrivedPrice"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Company"
        StrColName(10) = "CompanyId"
        StrColName(11) = "BuyerID"
        StrColName(12) = "ExRate"
        StrColName(13) = "Amended"
        StrColName(14) = "AppFlag"

        StrColCap(0) = "CostNo"
        StrColCap(1) = "CostNo"
        StrColCap(2) = "CostDt"
        StrColCap(3) = "Buyer"
        StrColCap(4) = "Style"
        StrColCap(5) = "Garment"
        StrColCap(6) = "Reference"
        StrColCap(7) = "FOB"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Company"
        StrColCap(10) = "CompanyId"
        StrColCap(11) = "BuyerID"
        StrColCap(12) = "ExRate"
        StrColCap(13) = "Amended"
        StrColCap(14) = "Approval"

        ' CostNo, CompanyId, BuyerID, ExRate and Amended get width 0, but they stay in the SELECT
        ' so their values can still be copied into the result below.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        ' InStr on lowercased text is a case-insensitive substring test. A StrCond of " And
        ' BuyerID=12" gives a position above 0, so the Buyer column gets width 0, while " And
        ' Style='X'" leaves it at 100. Any text containing buyerid, even inside another name or a
        ' literal, has the same effect.
        If InStr(LCase(StrCond), LCase("Buyerid")) <> 0 Then
            StrColWidth(3) = 0
        Else
            StrColWidth(3) = 100
        End If
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 50
        ' The same substring test on CompanyId decides the width of the Company column.
        If InStr(LCase(StrCond), LCase("CompanyId")) <> 0 Then
            StrColWidth(9) = 0
        Else
            StrColWidth(9) = 80
        End If
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 50
        ' Convert style 103 returns CostDt as dd/mm/yyyy text, so CostDt comes back as a string
        ' rather than a date. The CASE turns AppFlag 'Y' into 'YES' and every other value, NULL
        ' included, into 'No', under the alias Approval.
        HelpQry = " Select CostsNo,CostNo,Convert(Varchar(10),CostDt,103) as CostDt,Buyer,Style, " & _
            " Garment,EnqRef,ArrivedPrice,OrderNo,Company,CompanyId,BuyerID,ExRate,Amended, " & _
            " Case " & _
            " When AppFlag ='Y'then " & _
            " 'YES' " & _
            " Else " & _
            " 'No' " & _
            " End " & _
            " as Approval From CostHdr "
        ' Because Where 1=1 is always present, StrCond and the buyer filters below can each start
        ' with And.
        HelpQry = HelpQry & " Where 1=1 "
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & StrCond
        End If
        If blnChkBuyerLog = True Then
            ' strBuyerIds is inserted right after "in", so it must already hold a parenthesised
            ' list such as (3,7).
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds) & ""
            If gblUserDet.blnBuyerlog = True Then
                ' For a user flagged with blnBuyerlog, rows are narrowed further to a matching
                ' UserId. Val yields the number as text, so an id of 42 appends " And UserId =42".
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId) & ""
            End If
        End If
        ' The sort is descending on CostNo, so the list opens with the highest numbers.
        HelpQry = HelpQry & " Order by Costno desc"
        Dim CHelpForm As New frmHelp
        With CHelpForm
            ' The dialog is shown only when PopulateControls returns True. HelpDT is read below in
            ' either case, so the result depends on whatever HelpDT holds at that point.
            If .PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
            .Dispose()
        End With
        Try
            ' Only row 0 is used. With no rows nothing is assigned, so the caller receives the
            ' result untouched and Ret is not set to True.
            If Not HelpDT.Rows.Count = 0 Then
                CostingHelp.Ret = True
                ' CostsNo, BuyerId and ExRate go through Val, which reads the leading number of
                ' the text: '12' gives 12 and non-numeric text gives 0. The other fields are
                ' assigned as returned, and a value that cannot be converted to its member raises
                ' an exception handled in the Catch.
                CostingHelp.CostsNo = Val(HelpDT.Rows(0).Item("CostsNo"))
                CostingHelp.CostNo = HelpDT.Rows(0).Item("CostNo")
                CostingHelp.CostDt = HelpDT.Rows(0).Item("CostDt")
                CostingHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                CostingHelp.Style = HelpDT.Rows(0).Item("Style")
                CostingHelp.Garment = HelpDT.Rows(0).Item("Garment")
                CostingHelp.Reference = HelpDT.Rows(0).Item("EnqRef")
                CostingHelp.Fob = HelpDT.Rows(0).Item("ArrivedPrice")
                CostingHelp.OrderNo = HelpDT.Rows(0).Item("OrderNo")
                CostingHelp.Company = HelpDT.Rows(0).Item("Company")
                CostingHelp.CompanyId = HelpDT.Rows(0).Item("CompanyId")
                CostingHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                CostingHelp.ExRate = Val(HelpDT.Rows(0).Item("ExRate"))
                CostingHelp.Amended = Trim(HelpDT.Rows(0).Item("Amended"))
            End If
        Catch ex As Exception
            ' Any exception while copying fields is shown in a message box and not rethrown; Ret
            ' is set back to False, so the partly copied record is not used.
            CostingHelp.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
    End Function

    ''' <summary>
    ''' Runs the same kind of lookup over preCostHdr. It also returns the buyer-side cost rate,
    ''' image id, approving user and factory details.
    ''' </summary>
    Public Function preCostingHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ReDim StrColName(15), StrColCap(15), StrColWidth(15)
        StrColName(0) = "CostsNo"
        StrColName(1) = "CostNo"
        StrColName(2) = "CostDt"
        StrColName(3) = "Buyer"
        StrColName(4) = "Style"
        StrColName(5) = "Garment"
        StrColName(6) = "OrderNo"
        StrColName(7) = "BuyerID"
        StrColName(8) = "Amended"
        StrColName(9) = "AppFlag"
        StrColName(10) = "ArrivedPrice_Buyer"
        StrColName(11) = "ImageId"
        StrColName(12) = "App_UserId"
        StrColName(13) = "FactoryNameId"
        StrColName(14) = "FactoryName"
        StrColCap(0) = "CostNo"
        StrColCap(1) = "CostNo"
        StrColCap(2) = "CostDt"
        StrColCap(3) = "Buyer"
        StrColCap(4) = "Style"
        StrColCap(5) = "Garment"
        StrColCap(6) = "OrderNo"
        StrColCap(7) = "BuyerID"
        StrColCap(8) = "Amended"
        StrColCap(9) = "Approval"
        StrColCap(10) = "CostRate"
        StrColCap(11) = "ImageId"
        StrColCap(12) = "App_UserId"
        StrColCap(13) = "FactoryNameId"
        StrColCap(14) = "FactoryName"
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        If InStr(LCase(StrCond), LCase("Buyerid")) <> 0 Then
            StrColWidth(3) = 0
        Else
            StrColWidth(3) = 100
        End If
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 30
        StrColWidth(10) = 80
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        ' Here the CASE result keeps the alias AppFlag, matching StrColName(9). Where 1=1 is part
        ' of the base text, so StrCond and the buyer filters can each start with And.
        HelpQry = "Select CostsNo,CostNo,Convert(Varchar(10),CostDt,103) as CostDt,Buyer,Style, " &
        " Garment,OrderNo,BuyerID,Amended," &
                    "Case " &
                      " When AppFlag ='Y'then " &
                       " 'YES' " &
             " Else " &
             " 'No' " &
         " End " &
              " as AppFlag,ArrivedPrice_Buyer,ImageId,App_UserId,FactoryNameId,FactoryName From preCostHdr Where 1=1   "
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & StrCond
        End If

        If blnChkBuyerLog = True Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds) & ""
            If gblUserDet.blnBuyerlog = True Then
                ' In this table the logged-in user is matched against Merch_UserId rather than
                ' UserId.
                HelpQry = HelpQry & " And Merch_UserId =" & Val(gblUserDet.intUserId) & ""
            End If
        End If

        ' Sorting uses CostsNo here, not CostNo as in CostingHelp.
        HelpQry = HelpQry & " Order by Costsno desc"

        Dim CHelpForm As New frmHelp
        With CHelpForm
            If .PopulateControls(0, "PreCosting Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        Try
            If Not HelpDT.Rows.Count = 0 Then
                preCostingHelp.Ret = True
                preCostingHelp.CostsNo = Val(HelpDT.Rows(0).Item("CostsNo"))
                preCostingHelp.CostNo = HelpDT.Rows(0).Item("CostNo")
                preCostingHelp.CostDt = HelpDT.Rows(0).Item("CostDt")
                preCostingHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                preCostingHelp.Style = HelpDT.Rows(0).Item("Style")
                preCostingHelp.Garment = HelpDT.Rows(0).Item("Garment")
                preCostingHelp.OrderNo = HelpDT.Rows(0).Item("OrderNo")
                preCostingHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                preCostingHelp.Amended = Trim(HelpDT.Rows(0).Item("Amended"))
                ' Approval receives the converted text 'YES' or 'No', not the raw flag.
                preCostingHelp.Approval = Trim(HelpDT.Rows(0).Item("AppFlag"))
                ' CostRate is read by position. Index 10 is ArrivedPrice_Buyer in this SELECT list
                ' (CostsNo is 0, AppFlag is 9), so inserting or reordering columns before it
                ' changes which value lands here.
                preCostingHelp.CostRate = Val(HelpDT.Rows(0).Item(10))
                preCostingHelp.ImageId = Val(HelpDT.Rows(0).Item("ImageId"))
                preCostingHelp.App_UserId = Val(HelpDT.Rows(0).Item("App_UserId"))
                preCostingHelp.FactoryNameId = Val(HelpDT.Rows(0).Item("FactoryNameId"))
                preCostingHelp.FactoryName = Trim(HelpDT.Rows(0).Item("FactoryName"))
            End If
        Catch ex As Exception
            preCostingHelp.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Pre Costing Help")
        End Try
    End Function

    ''' <summary>
    ''' Looks up tblFactoryCostAmendHdr and returns the amendment number and date together with the
    ''' costing fields. There are no Buyer or Garment columns in this list.
    ''' </summary>
    Public Function FactryCostingAmendHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ' Upper bound 14 gives 15 slots, of which indexes 0 to 11 are filled, one per selected
        ' column.
        ReDim StrColName(14), StrColCap(14), StrColWidth(14)
        StrColName(0) = "AmendNo"
        StrColName(1) = "AmendDt"
        StrColName(2) = "CostsNo"
        StrColName(3) = "CostNo"
        StrColName(4) = "CostDt"

        StrColName(5) = "Style"

        StrColName(6) = "OrderNo"
        StrColName(7) = "BuyerID"
        StrColName(8) = "Amended"
        StrColName(9) = "AppFlag"
        StrColName(10) = "ArrivedPrice_Buyer"
        StrColName(11) = "ImageId"

        StrColCap(0) = "AmendNo"
        StrColCap(1) = "AmendDt"
        StrColCap(2) = "CostNo"
        StrColCap(3) = "CostNo"
        StrColCap(4) = "CostDt"

        StrColCap(5) = "Style"

        StrColCap(6) = "OrderNo"
        StrColCap(7) = "BuyerID"
        StrColCap(8) = "Amended"
        StrColCap(9) = "Approval"
        StrColCap(10) = "CostRate"
        StrColCap(11) = "ImageId"

        ' AmendDt, CostNo, BuyerID, Amended and ImageId get width 0 but stay selected. No width
        ' here depends on StrCond.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100


        StrColWidth(5) = 100


        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 30
        StrColWidth(10) = 80
        StrColWidth(11) = 0

        ' Both AmendDt and CostDt are converted with style 103, so both come back as dd/mm/yyyy
        ' text.
        HelpQry = " Select AmendNo,Convert(Varchar(10),Amenddt,103) as AmendDt,CostsNo,CostNo,Convert(Varchar(10),CostDt,103) as CostDt," & _
            "Style, " & _
            " OrderNo,BuyerID,Amended, " & _
            " Case " & _
            " When AppFlag ='Y'then " & _
            " 'YES' " & _
            " Else " & _
            " 'No' " & _
            " End " & _
            " as AppFlag,ArrivedPrice_Buyer,ImageId From tblFactoryCostAmendHdr "
        ' Where 1=1 is added only when StrCond has text, so a non-empty StrCond must start with
        ' And. An empty StrCond selects every row of the table.
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & " Where 1=1 " & StrCond
        End If
        HelpQry = HelpQry & " Order by Costsno desc"
        Dim CHelpForm As New frmHelp
        With CHelpForm
            If .PopulateControls(0, "PreCosting Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        Try
            If Not HelpDT.Rows.Count = 0 Then
                FactryCostingAmendHelp.Ret = True
                FactryCostingAmendHelp.CostsNo = Val(HelpDT.Rows(0).Item("CostsNo"))
                FactryCostingAmendHelp.CostNo = HelpDT.Rows(0).Item("CostNo")
                FactryCostingAmendHelp.CostDt = HelpDT.Rows(0).Item("CostDt")

                FactryCostingAmendHelp.Style = HelpDT.Rows(0).Item("Style")

                FactryCostingAmendHelp.OrderNo = HelpDT.Rows(0).Item("OrderNo")
                FactryCostingAmendHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                FactryCostingAmendHelp.Amended = Trim(HelpDT.Rows(0).Item("Amended"))
                FactryCostingAmendHelp.Approval = Trim(HelpDT.Rows(0).Item("AppFlag"))
                ' Index 10 is ArrivedPrice_Buyer in this SELECT list (AmendNo is 0, CostsNo is 2,
                ' AppFlag is 9).
                FactryCostingAmendHelp.CostRate = Val(HelpDT.Rows(0).Item(10))
                FactryCostingAmendHelp.ImageId = Val(HelpDT.Rows(0).Item("ImageId"))
                ' AmendNo and AmendDt are assigned as returned. AmendDt is the day/month/year text
                ' produced by the query.
                FactryCostingAmendHelp.AmendNo = HelpDT.Rows(0).Item("AmendNo")
                FactryCostingAmendHelp.AmendDt = HelpDT.Rows(0).Item("AmendDt")

            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Pre Costing Help")
        End Try
    End Function

    ''' <summary>
    ''' Runs the same lookup shape as FactryCostingAmendHelp, but over preCostAmendHdr. It adds the
    ''' Buyer and Garment columns and the Buyer width test on StrCond.
    ''' </summary>
    Public Function preCostingAmendHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ReDim StrColName(14), StrColCap(14), StrColWidth(14)
        StrColName(0) = "AmendNo"
        StrColName(1) = "AmendDt"
        StrColName(2) = "CostsNo"
        StrColName(3) = "CostNo"
        StrColName(4) = "CostDt"
        StrColName(5) = "Buyer"
        StrColName(6) = "Style"
        StrColName(7) = "Garment"
        StrColName(8) = "OrderNo"
        StrColName(9) = "BuyerID"
        StrColName(10) = "Amended"
        StrColName(11) = "AppFlag"
        StrColName(12) = "ArrivedPrice_Buyer"
        StrColName(13) = "ImageId"

        StrColCap(0) = "AmendNo"
        StrColCap(1) = "AmendDt"
        StrColCap(2) = "CostNo"
        StrColCap(3) = "CostNo"
        StrColCap(4) = "CostDt"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "Style"
        StrColCap(7) = "Garment"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "BuyerID"
        StrColCap(10) = "Amended"
        StrColCap(11) = "Approval"
        StrColCap(12) = "CostRate"
        StrColCap(13) = "ImageId"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        ' Buyer sits at index 5 here because AmendNo and AmendDt come first. The case-insensitive
        ' BuyerId test on StrCond sets its width as in the other lookups.
        If InStr(LCase(StrCond), LCase("Buyerid")) <> 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 100
        End If
        StrColWidth(6) = 100
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 30
        StrColWidth(12) = 80

        HelpQry = " Select AmendNo,Convert(Varchar(10),Amenddt,103) as AmendDt,CostsNo,CostNo,Convert(Varchar(10),CostDt,103) as CostDt,Buyer,Style, " & _
            " Garment,OrderNo,BuyerID,Amended, " & _
            " Case " & _
            " When AppFlag ='Y'then " & _
            " 'YES' " & _
            " Else " & _
            " 'No' " & _
            " End " & _
            " as AppFlag,ArrivedPrice_Buyer,ImageId From preCostAmendHdr "
        ' Where 1=1 and StrCond are added together, so StrCond needs a leading And.
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & " Where 1=1 " & StrCond
        End If
        HelpQry = HelpQry & " Order by Costsno desc"
        Dim CHelpForm As New frmHelp
        With CHelpForm
            If .PopulateControls(0, "PreCosting Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        Try
            If Not HelpDT.Rows.Count = 0 Then
                preCostingAmendHelp.Ret = True
                preCostingAmendHelp.CostsNo = Val(HelpDT.Rows(0).Item("CostsNo"))
                preCostingAmendHelp.CostNo = HelpDT.Rows(0).Item("CostNo")
                preCostingAmendHelp.CostDt = HelpDT.Rows(0).Item("CostDt")
                preCostingAmendHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                preCostingAmendHelp.Style = HelpDT.Rows(0).Item("Style")
                preCostingAmendHelp.Garment = HelpDT.Rows(0).Item("Garment")
                preCostingAmendHelp.OrderNo = HelpDT.Rows(0).Item("OrderNo")
                preCostingAmendHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                preCostingAmendHelp.Amended = Trim(HelpDT.Rows(0).Item("Amended"))
                preCostingAmendHelp.Approval = Trim(HelpDT.Rows(0).Item("AppFlag"))
                ' CostRate is read at position 12, which is ArrivedPrice_Buyer once AmendNo,
                ' AmendDt, Buyer and Garment shift the list. That shift is why it differs from the
                ' index 10 used in the other two lookups.
                preCostingAmendHelp.CostRate = Val(HelpDT.Rows(0).Item(12))
                preCostingAmendHelp.ImageId = Val(HelpDT.Rows(0).Item("ImageId"))
                preCostingAmendHelp.AmendNo = HelpDT.Rows(0).Item("AmendNo")
                preCostingAmendHelp.AmendDt = HelpDT.Rows(0).Item("AmendDt")

            End If
        Catch ex As Exception
            ' Ret is set back to False so a partly copied record is not taken as a match. The
            ' error text is shown rather than rethrown.
            preCostingAmendHelp.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Pre Costing Help")
        End Try
    End Function

End Class
