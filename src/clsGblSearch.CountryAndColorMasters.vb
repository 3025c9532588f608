Option Strict Off
Option Explicit On


Partial Public Class clsGblSearch

    ''' <summary>
    ''' Fills the class-level column arrays and HelpQry, opens the single-select help form, then
    ''' reads the first row of HelpDT into the result. ReDim without Preserve discards the column
    ''' setup of the previous lookup. The Acc Id and Unit Per Prod columns get width 0 and the name
    ''' 250. If HelpDT has no rows, the result keeps its default values, so Ret stays False.
    ''' </summary>
    Public Function TrimSupMaster(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As GenMasterType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"
        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 0

        ' The query ends in Where 1=1, so StrCond is appended verbatim and must start with a
        ' connector, for example " And cm.CatId = 4". An empty StrCond leaves the query
        ' unfiltered.
        HelpQry = " Select AccId, AccName, ShCode ,UnitPerProd From   tblGenMst a " & _
                " left outer join " & _
                " tblCategoryAssignDtl as cm on (a.AccId=cm.GenId) left outer join " & _
                " tbltrimmst as tr on (cm.CatId=tr.CatId) Where 1=1 "

        HelpQry = HelpQry & StrCond

        ' Ordering is added after StrCond, so StrCond must not contain its own Order by clause.
        HelpQry = HelpQry & " Order by AccName Asc"

        Dim theHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. HelpDT is read after the
        ' form is disposed either way.
        If theHelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) Then theHelp.ShowDialog()
        theHelp.Dispose()

        Try
            ' Column indexes follow the Select order: 0 AccId, 1 AccName, 2 ShCode, 3 UnitPerProd.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the fields are read. If a later Trim fails on a NULL value
                ' (converting DBNull to String throws), the caller still receives Ret True with
                ' only some fields filled, and the message box shows the exception text.
                TrimSupMaster.Ret = True
                TrimSupMaster.AccName = Trim(HelpDT.Rows(0).Item(1))
                TrimSupMaster.AccId = Val(HelpDT.Rows(0).Item(0))
                TrimSupMaster.AccCode = Trim(HelpDT.Rows(0).Item(2))
                TrimSupMaster.UnitPerProd = Trim(HelpDT.Rows(0).Item(3))

            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
    ''' <summary>
    ''' A multi-select variant over work-order data. The name column is placed at index 0 and AccId
    ''' at index 1, so the item indexes read below are swapped compared with TrimSupMaster.
    ''' </summary>
    Public Function GeneralMasterMultiHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As GenMasterTypeMulti
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(1) = "AccId"
        StrColName(0) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"
        StrColCap(1) = "Acc Id"
        StrColCap(0) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"
        StrColWidth(1) = 0
        StrColWidth(0) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        ' The Where clause already holds 1=1 and accid<>0, so StrCond must begin with " And". No
        ' space separates the closing parenthesis from the final left outer join, but the
        ' parenthesis still ends the token.
        HelpQry = "select  AccName,AccId,ShCode ,UnitPerProd from tblwohdr WH" & _
                " left outer join tblwodtl WD on(WH.WoNo=WD.WoNo) " & _
                " left outer join tblorderdtl OD  on(WD.orderid=OD.orderid)" & _
                "left outer join  dbo.tblGenMst G ON WH.UnitId = G.AccId   where 1=1 and  accid<>0"

        HelpQry = HelpQry & StrCond
        ' The group by lists every selected column, which collapses the one-row-per-order-line
        ' join to one row per account. StrCond is inserted before it, so StrCond may only hold
        ' Where conditions.
        HelpQry = HelpQry & " group by AccName,AccId,ShCode ,UnitPerProd "
        HelpQry = HelpQry & " Order by AccName Asc"
        Dim theHelp As New frmHelpmulti
        ' The first argument here is 2, while the single-select lookups pass 1 or FirstColumn.
        If theHelp.PopulateControls(2, StrHelpCap, 1, Trim(StrDefText)) Then theHelp.ShowDialog()

        ' No Try block guards this method, so a NULL value in any selected row raises to the
        ' caller instead of showing a message box.
        If HelpDT.Rows.Count <> 0 Then
            ' Each array is sized to the row count minus one. For example, 3 selected rows give
            ' indexes 0 to 2, matched by intRow in the loop below.
            ReDim GeneralMasterMultiHelp.AccCode(HelpDT.Rows.Count - 1)
            ReDim GeneralMasterMultiHelp.AccId(HelpDT.Rows.Count - 1)
            ReDim GeneralMasterMultiHelp.AccName(HelpDT.Rows.Count - 1)
            ReDim GeneralMasterMultiHelp.UnitPerProd(HelpDT.Rows.Count - 1)

            For intRow As Integer = 0 To HelpDT.Rows.Count - 1
                ' Ret is reassigned on every pass. It ends True whenever at least one row exists.
                GeneralMasterMultiHelp.Ret = True
                GeneralMasterMultiHelp.AccName(intRow + 0) = Trim(HelpDT.Rows(intRow).Item(0))
                GeneralMasterMultiHelp.AccId(intRow + 0) = Val(HelpDT.Rows(intRow).Item(1))
                GeneralMasterMultiHelp.AccCode(intRow + 0) = Trim(HelpDT.Rows(intRow).Item(2))
                GeneralMasterMultiHelp.UnitPerProd(intRow + 0) = Trim(HelpDT.Rows(intRow).Item(3))

            Next

        End If
    End Function
    ''' <summary>
    ''' Offers factory units that have open lots. Unlike TrimSupMaster, the Unit Per Prod column
    ''' gets width 100 instead of 0.
    ''' </summary>
    Public Function FactoryUnit(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As FactoryType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"
        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 100

        ' Uses implicit comma joins. A unit appears only when a work order with LotClose 'N'
        ' points at it and that order is also present in qrybookedorders. Distinct removes repeats
        ' caused by several work orders per unit.
        HelpQry = " Select distinct AccId, AccName, ShCode ,UnitPerProd From   tblGenMst as G ,qrybookedorders as Q ,tblwohdr W" &
                " where  W.UnitId = G.AccId And W.OrderID=Q.OrderId  And W.LotClose = 'N'  "


        ' No Order by is added, so StrCond may supply one after its " And ..." conditions.
        HelpQry = HelpQry & StrCond

        Dim theHelp As New frmHelp
        If theHelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                FactoryUnit.Ret = True
                FactoryUnit.AccName = Trim(HelpDT.Rows(0).Item(1))
                FactoryUnit.AccId = Val(HelpDT.Rows(0).Item(0))
                FactoryUnit.AccCode = Trim(HelpDT.Rows(0).Item(2))
                FactoryUnit.UnitPerProd = Trim(HelpDT.Rows(0).Item(3))

            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists production processes from processhelpview. Index 0 holds the id with width 0, and
    ''' index 1 holds the name shown at width 250.
    ''' </summary>
    Public Function ProdProcHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As ProcessType
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "ProdProcessId"
        StrColName(1) = "ProdName"
        StrColCap(0) = "ProdProcessId"
        StrColCap(1) = "ProdName"
        StrColWidth(0) = 0
        StrColWidth(1) = 250


        HelpQry = " Select distinct ProdProcessId, ProdName " & _
                "   from processhelpview  where  1=1 "

        HelpQry = HelpQry & StrCond

        Dim theHelp As New frmHelp
        If theHelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ProdProcHelp.Ret = True
                ' Item 1 is ProdName and item 0 is ProdProcessId, following the Select order.
                ProdProcHelp.Process = Trim(HelpDT.Rows(0).Item(1))
                ProdProcHelp.ProcessID = Val(HelpDT.Rows(0).Item(0))
            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists distinct country names only. The result sets Country and Ret and leaves every other
    ''' CountryType field at its default.
    ''' </summary>
    Public Function CountryMasternew1(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 0) As CountryType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "Country"
        StrColCap(0) = "Country"
        StrColWidth(0) = 580

        HelpQry = " Select distinct Country From   tblCountryMst"

        ' tblCountryMst is queried with no Where clause, so a non-empty StrCond must begin with "
        ' Where". A blank or whitespace-only StrCond is skipped.
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by Country Asc"

        Dim intFirstColumn As Long = FirstColumn
        ' An empty caption is replaced with a default title. Because the parameter is ByVal, the
        ' caller's string is unchanged.
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Country(Master)"

        Dim theHelp As New frmHelp
        ' FirstColumn is copied into intFirstColumn and passed as the first argument, so the
        ' caller controls that argument here. ColorMaster, by contrast, passes 1 no matter what is
        ' given.
        If theHelp.PopulateControls(intFirstColumn, StrHelpCap, 1, Trim(strDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                CountryMasternew1.Ret = True
                CountryMasternew1.Country = Trim(HelpDT.Rows(0).Item(0))
            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
    ''' <summary>
    ''' A full country lookup that returns currency and number-format details along with the name.
    ''' Seven columns map to indexes 0 through 6, and CountryId is the zero-width column.
    ''' </summary>
    Public Function CountryMaster(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 0) As CountryType
        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)
        StrColName(0) = "Country"
        StrColName(1) = "CountryId"
        StrColName(2) = "Curr"
        StrColName(3) = "Symbol"
        StrColName(4) = "Exchange"
        StrColName(5) = "IntegerPart"
        StrColName(6) = "RealPart"
        StrColCap(0) = "Country"
        StrColCap(1) = "Country Id"
        StrColCap(2) = "Currency"
        StrColCap(3) = "Symbol"
        StrColCap(4) = "Exchange"
        StrColCap(5) = "IntegerPart"
        StrColCap(6) = "RealPart"
        StrColWidth(0) = 110
        StrColWidth(1) = 0
        StrColWidth(2) = 125
        StrColWidth(3) = 125
        StrColWidth(4) = 110
        StrColWidth(5) = 100
        StrColWidth(6) = 100

        HelpQry = " Select Country, CountryId, Curr, Symbol, Exchange,IntegerPart,RealPart From   tblCountryMst"

        ' As in CountryMasternew1, there is no Where clause in the base query, so StrCond must
        ' provide one.
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by Country Asc"

        Dim intFirstColumn As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Country(Master)"

        Dim theHelp As New frmHelp
        If theHelp.PopulateControls(intFirstColumn, StrHelpCap, 1, Trim(strDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                CountryMaster.Ret = True

                CountryMaster.Country = Trim(HelpDT.Rows(0).Item(0))
                CountryMaster.CountryId = Val(HelpDT.Rows(0).Item(1))
                CountryMaster.Currency = Trim(HelpDT.Rows(0).Item(2))
                CountryMaster.Symbol = Trim(HelpDT.Rows(0).Item(3))
                ' Val parses the leading numeric text of the Exchange value. For example, "82.5"
                ' gives 82.5, and text with no leading digits gives 0.
                CountryMaster.dblExchange = Val(HelpDT.Rows(0).Item(4))
                CountryMaster.IntegerPart = Trim(HelpDT.Rows(0).Item(5))
                CountryMaster.RealPart = Trim(HelpDT.Rows(0).Item(6))
            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up sales countries and returns only the name and id. The arrays are sized for seven
    ''' entries, but only indexes 0 and 1 are set.
    ''' </summary>
    Public Function SalesCountryMaster(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 0) As CountryType
        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)
        StrColName(0) = "Country"
        StrColName(1) = "CountryId"

        StrColCap(0) = "Country"
        StrColCap(1) = "Country Id"
        StrColWidth(0) = 500
        StrColWidth(1) = 0

        ' The two tables are cross-joined with only 1=1 as the Where clause. StrCond must begin
        ' with " And" and supply any link between C and AC, or every country row repeats per
        ' assignment row before Distinct removes the duplicates.
        HelpQry = " Select Distinct  C.CountryName, C.CountryId From   tblSalesCountryMst as C ,tblCountryAssignDtl as AC where 1=1"

        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by CountryName Asc"

        Dim intFirstColumn As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Country(Master)"

        Dim theHelp As New frmHelp
        If theHelp.PopulateControls(intFirstColumn, StrHelpCap, 1, Trim(strDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                SalesCountryMaster.Ret = True

                ' Item 0 is CountryName and item 1 is CountryId, in the Select order.
                SalesCountryMaster.Country = Trim(HelpDT.Rows(0).Item(0))
                SalesCountryMaster.CountryId = Val(HelpDT.Rows(0).Item(1))

            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists colors by code. ColorId has width 0, the code is shown at 100 and the description at
    ''' 150.
    ''' </summary>
    Public Function ColorMaster(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 0) As ColorType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "ColorId"
        StrColName(1) = "ColorCode"
        StrColName(2) = "ColorDesc"
        StrColCap(0) = "ColorId"
        StrColCap(1) = "Color Code"
        StrColCap(2) = "Color Description"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 150

        ' The query ends in Where 1=1, so a non-blank StrCond must start with " And".
        HelpQry = " Select ColorId, ColorCode, ColorDesc From   tblColorMst Where 1=1 "

        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by ColorCode Asc"

        Dim intFirstColumn As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Color(Master)"

        Dim theHelp As New frmHelp
        ' The first argument is the literal 1, so the FirstColumn parameter and its copy in
        ' intFirstColumn do not affect the form.
        If theHelp.PopulateControls(1, StrHelpCap, 1, Trim(strDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ColorMaster.Ret = True
                ' Item 0 is ColorId, read with Val, so a non-numeric value becomes 0. Items 1 and
                ' 2 are the trimmed code and description.
                ColorMaster.ColorId = Val(HelpDT.Rows(0).Item(0))
                ColorMaster.ColorCode = Trim(HelpDT.Rows(0).Item(1))
                ColorMaster.ColorDesc = Trim(HelpDT.Rows(0).Item(2))
            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
    ''' <summary>
    ''' A multi-select counterpart of CountryMaster without the IntegerPart and RealPart columns. It
    ''' fills parallel arrays, one entry per selected row, in CountryTypeNew.
    ''' </summary>
    Public Function CountryMasterNew(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 0) As CountryTypeNew
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)
        StrColName(0) = "Country"
        StrColName(1) = "CountryId"
        StrColName(2) = "Curr"
        StrColName(3) = "Symbol"
        StrColName(4) = "Exchange"
        StrColCap(0) = "Country"
        StrColCap(1) = "Country Id"
        StrColCap(2) = "Currency"
        StrColCap(3) = "Symbol"
        StrColCap(4) = "Exchange"
        StrColWidth(0) = 110
        StrColWidth(1) = 0
        StrColWidth(2) = 125
        StrColWidth(3) = 125
        StrColWidth(4) = 110

        HelpQry = " Select Country, CountryId, Curr, Symbol, Exchange From   tblCountryMst"

        ' No Where clause exists in the base query, so a non-empty StrCond must start with "
        ' Where".
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by Country Asc"

        Dim intFirstColumn As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Country(Master)"

        Dim theHelp As New frmHelpmulti
        If theHelp.PopulateControls(intFirstColumn, StrHelpCap, 1, Trim(strDefText)) Then theHelp.ShowDialog()
        Dim intRow As Integer
        Try
            If HelpDT.Rows.Count <> 0 Then

                ' All five arrays share the same upper bound, HelpDT.Rows.Count - 1, so index i
                ' refers to the same selected row in each array.
                ReDim CountryMasterNew.Country(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.CountryId(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.Currency(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.Symbol(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.dblExchange(HelpDT.Rows.Count - 1)
                ' Ret is set inside the loop, so it becomes True only when at least one row is
                ' copied. A failure partway through leaves later entries at their defaults and
                ' shows the exception text.
                For intRow = 0 To HelpDT.Rows.Count - 1
                    CountryMasterNew.Ret = True

                    CountryMasterNew.Country(intRow + 0) = Trim(HelpDT.Rows(intRow).Item(0))
                    CountryMasterNew.CountryId(intRow + 0) = Val(HelpDT.Rows(intRow).Item(1))
                    CountryMasterNew.Currency(intRow + 0) = Trim(HelpDT.Rows(intRow).Item(2))
                    CountryMasterNew.Symbol(intRow + 0) = Trim(HelpDT.Rows(intRow).Item(3))
                    CountryMasterNew.dblExchange(intRow + 0) = Val(HelpDT.Rows(intRow).Item(4))


                Next


            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Builds its own condition rather than taking one. With blnWithGarment set, it lists only the
    ''' components linked to intGarmentId, in slot order. Otherwise it lists the whole component
    ''' master by name. StrType is inserted raw into an In list, so it must already be quoted, as in
    ''' the default 'C'.
    ''' </summary>
    Public Function ComponentMaster(Optional ByVal strDefText As String = "", Optional ByVal strComponentList As String = "", Optional ByVal blnWithGarment As Boolean = False, Optional ByVal intGarmentId As Int32 = 0, Optional ByVal StrType As String = "'C'") As ComponentType
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "ComponentId"
        StrColName(1) = "Component"
        StrColCap(0) = "ComponentId"
        StrColCap(1) = "Component"
        StrColWidth(0) = 0
        StrColWidth(1) = 520

        Dim StrCond As String
        ' The garment query already has a Where clause, so the condition starts with " and". The
        ' plain query has none, so it starts with " Where".
        If blnWithGarment = False Then
            StrCond = " Where"
        Else
            StrCond = " and"
        End If
        ' Example: with no garment, StrType 'C' and strComponentList "3,5", StrCond becomes "
        ' Where C.CType in ('C') And C.ComponentId Not in (3,5)".
        StrCond = StrCond & " C.CType in (" & Trim(StrType) & ")"

        ' strComponentList is a comma-separated id list placed inside Not in (...). A blank list
        ' adds no exclusion. Both branches below append the same text.
        If Trim(strComponentList) <> "" Then
            If blnWithGarment = True Then
                StrCond = StrCond & " And C.ComponentId Not in (" & Trim(strComponentList) & ")"
            Else
                StrCond = StrCond & " And C.ComponentId Not in (" & Trim(strComponentList) & ")"
            End If
        End If

        If blnWithGarment Then
            ' Example: garment 12 and no exclusion list give "... And G.GarmentId = 12 and C.CType
            ' in ('C') Order By G.SlNo".
            HelpQry = " Select C.ComponentId, C.Component From  tblGarCompMst G, tblComponentMst C Where  C.ComponentId = G.ComponentId And G.GarmentId = " & Val(intGarmentId) & StrCond & " Order By G.SlNo "
        Else
            HelpQry = " Select C.ComponentId, C.Component From  tblComponentMst C " & StrCond & " Order by Component "
        End If
        Dim theHelp As New frmHelp
        If theHelp.PopulateControls(1, "Component Master", 1, Trim(strDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ComponentMaster.Ret = True

                ComponentMaster.ComponentId = Val(HelpDT.Rows(0).Item(0))
                ComponentMaster.Component = Trim(HelpDT.Rows(0).Item(1))
            Else
                ' Unlike most lookups here, this one sets Ret to False explicitly when nothing is
                ' selected.
                ComponentMaster.Ret = False

            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists every division by name with no filter. The caption is fixed, and only strDefText is
    ''' passed through to the form.
    ''' </summary>
    Public Function DivisionMaster(Optional ByVal strDefText As String = "") As DivisionType
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "DivId"
        StrColName(1) = "Division"
        StrColCap(0) = "DivId"
        StrColCap(1) = "Division"
        StrColWidth(0) = 0
        StrColWidth(1) = 520


        HelpQry = " Select DivId, Division From  tblDivMst   Order by Division "

        Dim theHelp As New frmHelp
        If theHelp.PopulateControls(1, "Division Master", 1, Trim(strDefText), True) Then theHelp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                DivisionMaster.Ret = True

                ' Item 0 is DivId, read with Val, and item 1 is the trimmed Division name.
                DivisionMaster.DivId = Val(HelpDT.Rows(0).Item(0))
                DivisionMaster.Division = Trim(HelpDT.Rows(0).Item(1))
            Else
                DivisionMaster.Ret = False

            End If
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try
    End Function
End Class
