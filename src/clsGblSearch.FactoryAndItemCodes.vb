' Builds lookups on the shared help form for fabric issue targets, fabric item codes, sizes,
' factories and banks, and turns the picked row into a small result structure. Each function first
' fills the shared StrColName, StrColCap and StrColWidth arrays and the HelpQry text, then creates
' a frmHelp, shows it modally when PopulateControls returns True, and finally reads the first row
' of the shared HelpDT table. The form is given only a search column, a caption and a default
' text, so the arrays and query must be set before it is created. Ret in each result is True only
' when HelpDT held at least one row.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Lists each distinct Issue_to value from the fabric issue headers in ascending order and
    ''' returns the picked one.
    ''' </summary>
    Function FabIssueToHelp(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As FabricIssueType
        Dim mFIT As FabricIssueType
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)

        StrColName(0) = "Issue_to"
        StrColCap(0) = "Issue_to"
        StrColWidth(0) = 150
        ' The query returns a single column, so column 0 of the picked row is the issue-to text
        ' itself.
        HelpQry = "   Select distinct Issue_to  From tbl_Fabric_Issue_Hdr as F Where 1=1 order by Issue_to asc "
        Dim FrmObj As New frmHelp

        ' ShowDialog blocks until the form closes, so HelpDT is read only after the user has
        ' finished picking.
        If FrmObj.PopulateControls(0, "ISSUE TO HELP", 1, Trim(strDefText), True) = True Then FrmObj.ShowDialog()
        Try
            ' HelpDT is read even when PopulateControls returned False and no dialog appeared;
            ' with no rows, Ret stays False and issueTo stays Nothing.
            If HelpDT.Rows.Count <> 0 Then
                mFIT.Ret = True
                ' With Option Strict Off, Trim accepts the Object cell directly and converts it to
                ' String at run time.
                mFIT.issueTo = Trim(HelpDT.Rows(0).Item(0))
            End If
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown; the structure is returned with
            ' whatever fields were set before the error.
            MsgBox(ex.ToString)
        End Try
        Return mFIT
    End Function


    ''' <summary>
    ''' Carries one fabric row picked through CostItemCodeRet or SampleItemCodeRet. Cost lookups
    ''' fill Currency but not Allow or Position; sample lookups do the reverse. Neither function
    ''' here sets ColorId, ColorCode or IssueTo, so those keep their default values.
    ''' </summary>
    Public Structure ItemCodeType
        Dim Ret As Boolean
        Dim FabId As Integer
        Dim Fabric As String
        Dim TypeId As Integer
        Dim Contentid As Integer
        Dim Composition As String
        Dim ItemCode As String
        Dim GSM As Double
        Dim UOMID As Integer
        Dim UOMCode As String
        Dim Cons As Double
        Dim RateUOMId As Integer
        Dim RateUOMCode As String
        Dim Rate As Double
        Dim Allow As Double
        Dim Position As String
        Dim source As String
        Dim OpStock As Double
        Dim Remarks As String
        Dim Currency As String
        Dim ColorId As Integer
        Dim ColorCode As String
        Dim IssueTo As String
    End Structure

    ''' <summary>
    ''' Looks up fabrics through the pre-cost fabric detail, joined with type, content and two
    ''' unit-of-measure rows: one for consumption and one for rate.
    ''' </summary>
    Function CostItemCodeRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 0, Optional ByVal strType As String = "O") As ItemCodeType
        Dim mIct As ItemCodeType
        ' Each array is sized 16, giving 17 slots that match the 17 query columns; index i in all
        ' three arrays describes the same column.
        ReDim StrColName(16)
        ReDim StrColCap(16)
        ReDim StrColWidth(16)

        StrColName(0) = "Distinct F.FabId"
        StrColName(1) = "T.ItemType"
        StrColName(2) = "T.TypeId"
        StrColName(3) = "C.Contentid"
        StrColName(4) = "C.Content"
        StrColName(5) = "F.ItemCode"
        StrColName(6) = "F.GSM"
        StrColName(7) = "D.Cons_UOMID"
        StrColName(8) = "U.UOMCode"
        StrColName(9) = "D.Cons"
        StrColName(10) = "D.Rate_UOMId"
        StrColName(11) = "UM.UOMCode"
        StrColName(12) = "D.Rate"
        StrColName(13) = "D.Currc"
        StrColName(14) = "D.Source"
        StrColName(15) = "F.OpStock"
        StrColName(16) = "isnull(Remarks,'') as Remarks"

        StrColCap(0) = "FabId"
        StrColCap(1) = "Fabric"
        StrColCap(2) = "TypeId"
        StrColCap(3) = "Contentid"
        StrColCap(4) = "Composition"
        StrColCap(5) = "ItemCode"
        StrColCap(6) = "GSM"
        StrColCap(7) = "Cons_UOMID"
        StrColCap(8) = "UOMCode"
        StrColCap(9) = "Cons"
        StrColCap(10) = "Rate_UOMId"
        StrColCap(11) = "RateUOM"              'rate UOM
        StrColCap(12) = "Rate"
        StrColCap(13) = "Currc"
        StrColCap(14) = "Source"                       'tblpreCostFabricDtl
        StrColCap(15) = "OpStock"
        StrColCap(16) = "Remarks"
        ' Id columns get width 0, while names, codes and amounts get visible widths.
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 70
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 80
        StrColWidth(14) = 80
        StrColWidth(15) = 80
        StrColWidth(16) = 80
        ' The tables use comma joins with the join rules in WHERE, and strCond is appended
        ' directly after the last rule. It must therefore begin with its own connector, e.g.
        ' strCond = " And F.FabId = 5" gives "... Rate_UOMId=UM.UOMID And F.FabId = 5".
        HelpQry = " Select Distinct F.FabId ," & _
                    "T.ItemType,T.TypeId,C.Contentid,C.Content,F.ItemCode,F.GSM, " &
                    " D.Cons_UOMID,U.UOMCode,D.Cons,D.Rate_UOMId,UM.UOMCode,D.Rate,D.Currc,Source,F.OpStock,isnull(Remarks,'') as Remarks " & _
                    " From tblFabricMst as F,tblTypeMst as T,TblContentMst as C,TblUOMmst as U, TblUOMmst as UM,tblpreCostFabricDtl D  " & _
                    " Where D.FabId = F.FabId And F.TypeId = T.TypeId And F.ContentId = C.ContentId And U.UOMId = D.Cons_UOMID And Rate_UOMId=UM.UOMID " & strCond
        Dim FrmObj As New frmHelp
        ' SearchBy is passed as the search column, so callers choose which column the default text
        ' is matched against.
        If FrmObj.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) = True Then FrmObj.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                mIct.Ret = True
                ' Val turns an unreadable value into 0. Text cells are read through ToString, so a
                ' null cell gives an empty string.
                mIct.FabId = Val(HelpDT.Rows(0).Item(0))
                mIct.Fabric = Trim(HelpDT.Rows(0).Item(1).ToString())
                mIct.TypeId = Val(HelpDT.Rows(0).Item(2))
                mIct.Contentid = Val(HelpDT.Rows(0).Item(3))
                mIct.Composition = Trim(HelpDT.Rows(0).Item(4).ToString())
                mIct.ItemCode = Trim(HelpDT.Rows(0).Item(5).ToString())
                mIct.GSM = Val(HelpDT.Rows(0).Item(6))
                mIct.UOMID = Val(HelpDT.Rows(0).Item(7))
                ' Two query columns are both named UOMCode, so every cell is read by position, and
                ' the column order in HelpQry must match these indexes.
                mIct.UOMCode = Trim(HelpDT.Rows(0).Item(8).ToString())
                mIct.Cons = Val(HelpDT.Rows(0).Item(9))
                mIct.RateUOMId = Val(HelpDT.Rows(0).Item(10))
                ' Index 11 is the second UOMCode column, the one joined through Rate_UOMId, so it
                ' holds the rate unit code.
                mIct.RateUOMCode = Trim(HelpDT.Rows(0).Item(11).ToString())
                mIct.Rate = Val(HelpDT.Rows(0).Item(12))
                mIct.Currency = Trim(HelpDT.Rows(0).Item(13).ToString())
                mIct.source = Trim(HelpDT.Rows(0).Item(14).ToString())
                mIct.OpStock = Val(HelpDT.Rows(0).Item(15))
                ' Remarks is read without ToString, but the query wraps it in isnull, so a null
                ' Remarks reaches Trim as an empty string.
                mIct.Remarks = Trim(HelpDT.Rows(0).Item(16))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return mIct
    End Function
    ''' <summary>
    ''' Works like CostItemCodeRet but reads the sample fabric detail. Rate and rate unit come from
    ''' the fabric master instead of the detail row, Allow and Position are added, no currency is
    ''' returned, and Remarks and OpStock sit at indexes 16 and 17.
    ''' </summary>
    Function SampleItemCodeRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 0, Optional ByVal strType As String = "O") As ItemCodeType
        Dim mIct As ItemCodeType
        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)

        StrColName(0) = "Distinct F.FabId"
        StrColName(1) = "T.ItemType"
        StrColName(2) = "T.TypeId"
        StrColName(3) = "C.Contentid"
        StrColName(4) = "C.Content"
        StrColName(5) = "F.ItemCode"
        StrColName(6) = "F.GSM"
        StrColName(7) = "D.UOMID"
        StrColName(8) = "U.UOMCode"
        StrColName(9) = "D.Cons"
        StrColName(10) = "F.RateUOMId"
        StrColName(11) = "UM.UOMCode"
        StrColName(12) = "F.Rate"
        StrColName(13) = "D.Allow"
        StrColName(14) = "D.Position"
        StrColName(15) = "Source"
        StrColName(16) = "isnull(Remarks,'') as Remarks"
        StrColName(17) = "OpStock"

        StrColCap(0) = "FabId"
        StrColCap(1) = "Fabric"
        StrColCap(2) = "TypeId"
        StrColCap(3) = "Contentid"
        StrColCap(4) = "Composition"
        StrColCap(5) = "ItemCode"
        StrColCap(6) = "GSM"
        StrColCap(7) = "UOMID"
        StrColCap(8) = "UOMCode"
        StrColCap(9) = "Cons"
        StrColCap(10) = "RateUOMId"
        StrColCap(11) = "Rate UOM"              'rate UOM
        StrColCap(12) = "Rate"
        StrColCap(13) = "Allow"
        StrColCap(14) = "Position"
        StrColCap(15) = "Source"
        StrColCap(16) = "Remarks"
        StrColCap(17) = "OpStock"
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 80
        StrColWidth(14) = 80
        StrColWidth(15) = 80
        StrColWidth(16) = 150
        StrColWidth(17) = 80
        ' Here UM is joined through F.RateUOMID, so the second UOMCode column gives the fabric
        ' master's rate unit; strCond again needs its own leading connector.
        HelpQry = " Select Distinct F.FabId ," & _
                    "T.ItemType,T.TypeId,C.Contentid,C.Content,F.ItemCode,F.GSM, " & _
                    " D.UOMID,U.UOMCode,D.Cons,F.RateUOMId,UM.UOMCode,F.Rate,D.Allow,D.Position,Source,isnull(Remarks,'') as Remarks,F.OpStock  " & _
                    " From tblFabricMst as F,tblTypeMst as T,TblContentMst as C,TblUOMmst as U,TblUOMmst as UM,tblSampleFabricDtl D  " & _
                    " Where D.FabId = F.FabId And F.TypeId = T.TypeId And F.ContentId = C.ContentId And U.UOMId = D.UOMID and UM.UOMId = F.RateUOMID " & strCond
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) = True Then FrmObj.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                mIct.Ret = True
                mIct.FabId = Val(HelpDT.Rows(0).Item(0))
                ' Text cells here go straight to Trim. A DBNull cell raises an error that the
                ' Catch below shows, and the fields after it stay unset while Ret is already True.
                mIct.Fabric = Trim(HelpDT.Rows(0).Item(1))
                mIct.TypeId = Val(HelpDT.Rows(0).Item(2))
                mIct.Contentid = Val(HelpDT.Rows(0).Item(3))
                mIct.Composition = Trim(HelpDT.Rows(0).Item(4))
                mIct.ItemCode = Trim(HelpDT.Rows(0).Item(5))
                mIct.GSM = Val(HelpDT.Rows(0).Item(6))
                mIct.UOMID = Val(HelpDT.Rows(0).Item(7))
                mIct.UOMCode = Trim(HelpDT.Rows(0).Item(8))
                mIct.Cons = Val(HelpDT.Rows(0).Item(9))
                mIct.RateUOMId = Val(HelpDT.Rows(0).Item(10))
                mIct.RateUOMCode = Trim(HelpDT.Rows(0).Item(11))
                mIct.Rate = Val(HelpDT.Rows(0).Item(12))
                mIct.Allow = Val(HelpDT.Rows(0).Item(13))
                mIct.Position = Trim(HelpDT.Rows(0).Item(14))
                mIct.source = Trim(HelpDT.Rows(0).Item(15))
                mIct.Remarks = Trim(HelpDT.Rows(0).Item(16))
                mIct.OpStock = Val(HelpDT.Rows(0).Item(17))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return mIct
    End Function
    ''' <summary>
    ''' Shows sizes in their SizeSlNo order and returns the picked size's id and text. ColName sets
    ''' the visible caption of the size columns.
    ''' </summary>
    Function SizeMasterHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 1, Optional ByVal ColName As String = " Sizes ") As SizeType
        Dim mST As SizeType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "SizeId"
        StrColName(1) = "Sizes"
        StrColName(2) = "Sizes"
        StrColCap(0) = "SizeId"
        StrColCap(1) = ColName
        StrColCap(2) = ColName
        StrColWidth(0) = 0
        StrColWidth(1) = 220
        StrColWidth(2) = 220

        HelpQry = "Select SizeId,Sizes from tblSizeMst Where 1=1 "
        ' A blank or all-space StrCond adds nothing. Otherwise it follows "Where 1=1 " directly,
        ' e.g. " And SizeId In (1,2)".
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        ' ORDER BY is added after the condition, so StrCond must not contain its own ORDER BY.
        HelpQry = HelpQry & " Order by SizeSlNo Asc"
        ' An empty caption is replaced with "Size(Master)"; a caption of spaces is kept, because
        ' Len is checked without Trim.
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Size(Master)"
        Dim FrmOBJ As New frmHelp
        ' FirstColumn defaults to 1, the Sizes column, as the search column.
        If FrmOBJ.PopulateControls(FirstColumn, StrHelpCap, 1, Trim(strDefText), True) = True Then FrmOBJ.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                mST.Ret = True
                ' Column 1 of the query is the size text and column 0 is its id.
                mST.Sizes = Trim(HelpDT.Rows(0).Item(1))
                mST.SizeId = Val(HelpDT.Rows(0).Item(0))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return mST
    End Function

    ''' <summary>
    ''' Holds the factory row picked in FactoryHelp. FactoryName holds the name with the short code
    ''' in parentheses, while Shcode holds the code alone.
    ''' </summary>
    Public Structure FactoryType1
        Dim Ret As Boolean
        Dim FactoryId As Long
        Dim FactoryName As String
        Dim Shcode As String
        Dim Addr1 As String
        Dim Area As String
        Dim City As String
        Dim State As String
        Dim Country As String
        Dim SwiftCode As String
    End Structure
    ''' <summary>
    ''' Lists account rows from TBLGENMST sorted by short code and returns the picked factory with
    ''' its address fields.
    ''' </summary>
    Function FactoryHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal StrCaption As String = "Factory Selection") As FactoryType1
        Dim mFT As FactoryType1
        ReDim StrColName(8)
        ReDim StrColCap(8)
        ReDim StrColWidth(8)

        StrColName(0) = "ACCID"
        StrColName(1) = "ACCNAME"
        StrColName(2) = "SHCODE"
        StrColName(3) = "ADDR1"
        StrColName(4) = "AREA"
        StrColName(5) = "CITY"
        StrColName(6) = "STATE"
        StrColName(7) = "COUNTRY"
        StrColName(8) = "SWIFTCODE"

        StrColCap(0) = "Factory Id"
        StrColCap(1) = "Factory Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Address"
        StrColCap(4) = "Area"
        StrColCap(5) = "City"
        StrColCap(6) = "State"
        StrColCap(7) = "Country"
        StrColCap(8) = "Swift Code"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        ' FactoryBankHelp runs the same query, so only StrCond decides which TBLGENMST rows
        ' appear. It must be a WHERE fragment with a leading connector, because ORDER BY is
        ' appended after it.
        HelpQry = " SELECT ACCID,ACCNAME,SHCODE,ADDR1,AREA,CITY,STATE,COUNTRY,SWIFTCODE  " & _
                "  FROM TBLGENMST WHERE 1=1 " & StrCond
        HelpQry = HelpQry & " ORDER BY SHCODE ASC"
        Dim FrmObj As New frmHelp
        ' The search column is fixed at 1, the account name.
        If FrmObj.PopulateControls(1, StrCaption, 1, Trim(StrDefText), True) = True Then FrmObj.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                mFT.Ret = True
                ' Cells are read by column name, so the order of columns in the SELECT can change
                ' without affecting these reads.
                mFT.FactoryId = Val(HelpDT.Rows(0).Item("ACCID"))
                ' Name and code are trimmed, then joined with no space, e.g. ACCNAME "North Unit "
                ' and SHCODE "NU" give "North Unit(NU)".
                mFT.FactoryName = Trim(HelpDT.Rows(0).Item("ACCNAME")) & "(" & Trim(HelpDT.Rows(0).Item("SHCODE")) & ")"
                mFT.Shcode = Trim(HelpDT.Rows(0).Item("SHCODE"))
                mFT.Addr1 = Trim(HelpDT.Rows(0).Item("ADDR1"))
                mFT.Area = Trim(HelpDT.Rows(0).Item("AREA"))
                mFT.City = Trim(HelpDT.Rows(0).Item("CITY"))
                mFT.State = Trim(HelpDT.Rows(0).Item("STATE"))
                mFT.Country = Trim(HelpDT.Rows(0).Item("COUNTRY"))
                mFT.SwiftCode = Trim(HelpDT.Rows(0).Item("SWIFTCODE"))
            Else
                ' This matches the structure's default False, so a dialog that returns no rows
                ' reports no selection.
                mFT.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return mFT
    End Function

    ''' <summary>
    ''' Holds the bank row picked in FactoryBankHelp, laid out like FactoryType1 with BankId and
    ''' BankName in place of the factory fields.
    ''' </summary>
    Public Structure FactoryBankType
        Dim Ret As Boolean
        Dim BankId As Long
        Dim BankName As String
        Dim Shcode As String
        Dim Addr1 As String
        Dim Area As String
        Dim City As String
        Dim State As String
        Dim Country As String
        Dim SwiftCode As String
    End Structure
    ''' <summary>
    ''' Uses the same TBLGENMST query and reading steps as FactoryHelp, with bank captions; StrCond
    ''' is what limits the list to banks.
    ''' </summary>
    Function FactoryBankHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal StrCaption As String = "Bank Selection") As FactoryBankType
        Dim mFB As FactoryBankType
        ReDim StrColName(8)
        ReDim StrColCap(8)
        ReDim StrColWidth(8)

        StrColName(0) = "ACCID"
        StrColName(1) = "ACCNAME" 'bank
        StrColName(2) = "SHCODE" ' bank short code
        StrColName(3) = "ADDR1"
        StrColName(4) = "AREA"
        StrColName(5) = "CITY"
        StrColName(6) = "STATE"
        StrColName(7) = "COUNTRY"
        StrColName(8) = "SWIFTCODE"

        StrColCap(0) = "Bank Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Address"
        StrColCap(4) = "Area"
        StrColCap(5) = "City"
        StrColCap(6) = "State"
        StrColCap(7) = "Country"
        StrColCap(8) = "Swift Code"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        HelpQry = " SELECT ACCID,ACCNAME,SHCODE,ADDR1,AREA,CITY,STATE,COUNTRY,SWIFTCODE  " & _
                "  FROM TBLGENMST WHERE 1=1 " & StrCond
        HelpQry = HelpQry & " ORDER BY SHCODE ASC"
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(1, StrCaption, 1, Trim(StrDefText), True) = True Then FrmObj.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                mFB.Ret = True
                mFB.BankId = Val(HelpDT.Rows(0).Item("ACCID"))
                ' As for factories, BankName combines the trimmed name and short code as
                ' "Name(CODE)", while Shcode keeps the code alone.
                mFB.BankName = Trim(HelpDT.Rows(0).Item("ACCNAME")) & "(" & Trim(HelpDT.Rows(0).Item("SHCODE")) & ")"
                mFB.Shcode = Trim(HelpDT.Rows(0).Item("SHCODE"))
                mFB.Addr1 = Trim(HelpDT.Rows(0).Item("ADDR1"))
                mFB.Area = Trim(HelpDT.Rows(0).Item("AREA"))
                mFB.City = Trim(HelpDT.Rows(0).Item("CITY"))
                mFB.State = Trim(HelpDT.Rows(0).Item("STATE"))
                mFB.Country = Trim(HelpDT.Rows(0).Item("COUNTRY"))
                mFB.SwiftCode = Trim(HelpDT.Rows(0).Item("SWIFTCODE"))
            Else
                mFB.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return mFB
    End Function
End Class
