' Declares the records that the class's lookup methods return, and two lookups: one over supplier
' PI headers and one over supplier PI payment headers. Every record except GeneralStruc has a Ret
' member, and both lookups set it True only when HelpDT holds a row. Each lookup first resizes and
' fills the class-wide column arrays StrColName, StrColCap and StrColWidth, and builds the
' class-wide query text HelpQry. It then creates a frmHelp and shows it only if PopulateControls
' returns True. Afterwards it reads the first row of HelpDT by position into its record, so the
' select list, the arrays and the Item indices must stay aligned. Option Strict Off lets Trim's
' String and Val's Double go into Long, Integer and other fields without casts, so a bad value
' fails at run time instead of at compile time.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class clsGblSearch

    ''' <summary>
    ''' AColor pairs a colour text with a Ret flag and has no numeric id, unlike ColorType and
    ''' ColorCode.
    ''' </summary>
    Structure AColor
        Dim Ret As Boolean
        Dim Color As String
    End Structure

    ''' <summary>
    ''' BuyerHelpMulti holds arrays instead of single values, with one Ret for the whole set.
    ''' AgShCode is a Double array here but a String in BuyerType, so a value moved between the two
    ''' records goes through an implicit conversion.
    ''' </summary>
    Structure BuyerHelpMulti
        Dim Buyer() As String
        Dim BuyerId() As Integer
        Dim ShCode() As String
        Dim Agent() As String
        Dim AgShCode() As Double
        Dim Ret As Boolean

    End Structure

    Structure BuyerType
        Dim BuyerId As Long
        Dim Buyer As String
        Dim ShCode As String
        Dim Agent As String
        Dim AgShCode As String
        Dim PortFolio As String
        Dim BufferDays As Integer
        Dim Ret As Boolean
        Dim BuyergrpId As Integer
        Dim BuyerGrp As String
    End Structure

    ''' <summary>
    ''' Mirrors the first seven fields of BuyerType as arrays, with the same element types, but has
    ''' no buyer group fields and keeps a single Ret.
    ''' </summary>
    Structure BuyerTypeMUltiBudgetCompare
        Dim BuyerId() As Long
        Dim Buyer() As String
        Dim ShCode() As String
        Dim Agent() As String
        Dim AgShCode() As String
        Dim PortFolio() As String
        Dim BufferDays() As Integer
        Dim Ret As Boolean

    End Structure

    Structure CommercialInvoiceType
        Dim Ret As Boolean
        Dim INVOICEID As Long
        Dim INVOICENO As String
        Dim INVOICEDATE As String
        Dim BUYERID As Long
        Dim BUYER As String
        Dim FACTORY_INVOICENO As String
        Dim LCID As Long
        Dim LCNO As String
        Dim ShipMode As String

    End Structure

    ''' <summary>
    ''' Ret here is a String, unlike the Boolean Ret of the other records. A test such as If x.Ret
    ''' Then converts the text, which works for "True", "False" or a number and throws for other
    ''' text such as an empty string.
    ''' </summary>
    Structure ColPattype
        Dim Col As String
        Dim Ret As String
    End Structure

    ''' <summary>
    ''' CostHelp shares CostNo, Costdt, Buyer, CompanyId, Company and ExRate with Costtype, with the
    ''' same types. Buyerid is the exception: it is a String here and an Integer in Costtype, so a
    ''' non-numeric Buyerid throws when copied across.
    ''' </summary>
    Structure CostHelp
        Dim Ret As Boolean
        Dim CostNo As Integer
        Dim Costdt As String
        Dim Buyer As String
        Dim Buyerid As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim ExRate As Double

    End Structure

    ''' <summary>
    ''' Every field of Amendtype also appears here with the same type, so an Amendtype can be filled
    ''' from a Costtype one field at a time.
    ''' </summary>
    Structure Costtype
        Dim Ret As Boolean
        Dim Buyer As String
        Dim CostsNo As Integer
        Dim CostNo As Integer
        Dim RefCostNo As Integer
        Dim CostDt As String
        Dim AmendNo As Integer
        Dim AmendDt As String
        Dim Garment As String
        Dim Style As String
        Dim Reference As String
        Dim ArtNo As String
        Dim OrderNo As String
        Dim Fob As Double
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
        Dim ExRate As Double
        Dim Amended As String
        Dim Approval As String
        Dim IPONO As Integer
        Dim OrderID As Integer
        Dim CostRate As Double
        Dim ImageId As Integer
        Dim FinFactoryPrice As Double
        Dim Approved As String
        Dim App_UserId As Integer
        Dim FactoryNameId As String
        Dim FactoryName As String

    End Structure

    ''' <summary>
    ''' Holds numeric and text pairs side by side, PONO beside PurNo and ProcPoNo beside ProcPurNo,
    ''' the same split FabPOType has for PONO and PurNo.
    ''' </summary>
    Structure FabIssType

        Dim Ret As Boolean
        Dim IssueSNo As Long
        Dim Issueno As Long
        Dim IssueDt As String
        Dim WONO As Long
        Dim WoDt As String
        Dim Unit As String
        Dim unitId As Long
        Dim OrderNo As String
        Dim Style As String
        Dim ArtNo As String
        Dim IPONO As Integer
        Dim OrderID As Integer
        Dim Company As String
        Dim CompanyId As Integer
        Dim Buyer As String
        Dim BuyerId As Integer
        Dim Deliver As String
        Dim AccId As Integer
        Dim Remarks As String
        Dim PONO As Integer
        Dim PurNo As String
        Dim PoDT As String
        Dim ProcessPoNo As Integer
        Dim ProcPurNo As String
        Dim ProcPoNo As Integer
        Dim Garment As String
        Dim Vendor As String
        Dim vendorID As Integer

    End Structure

    ''' <summary>
    ''' Width and WidthUnit are Strings here, while FabricReceiptType keeps Width as a Long. Moving
    ''' "58.6" into that Long under Option Strict Off rounds it to 59.
    ''' </summary>
    Structure FabricDetailsType
        Dim Ret As Boolean
        Dim FabId As Long
        Dim Fabname As String
        Dim ItemType As String
        Dim TypeId As Long
        Dim ContentId As Long
        Dim Content As String
        Dim Counts As String
        Dim Reference As String
        Dim WeavenType As String
        Dim WeavenId As Long
        Dim Design As String
        Dim Color As String
        Dim Rate As Double
        Dim OpStock As Double
        Dim StockQTy As Double
        Dim Active As String
        Dim Unit As String
        Dim secUnit As String
        Dim ItemCode As String
        Dim UserCode As String
        Dim WidthUnit As String
        Dim Width As String
    End Structure

    Structure FabricIssueType
        Dim Gdn_no As Long
        Dim Gdn_date As String
        Dim FabricIssue_id As Long
        Dim Company_id As Long
        Dim Company As String
        Dim Remarks As String
        Dim UserName As String
        Dim issueTo As String
        Dim Ret As Boolean
        Dim IssueToStyle As String
    End Structure

    ''' <summary>
    ''' Width is a whole number here, so a fractional width from another record is rounded on
    ''' assignment.
    ''' </summary>
    Structure FabricReceiptType
        Dim Grn_no As Long
        Dim Grn_date As String
        Dim FabRecid As Long
        Dim ChallanRef As String
        Dim SupplierId As Long
        Dim Company_id As Long
        Dim Company As String
        Dim GatePass As String
        Dim Receiveddate As String
        Dim Remarks As String
        Dim UserName As String
        Dim AccName As String
        Dim Color As String
        Dim Width As Long
        Dim Ret As Boolean
        Dim StoreNo As String
        Dim Closed As String
        Dim buyer As String
    End Structure

    ''' <summary>
    ''' Qty_Received is a Long, so a Double quantity assigned to it is rounded: 12.6 becomes 13.
    ''' Rate and barcode stay as text, while FBarCodeType holds its Barcode as an Integer.
    ''' </summary>
    Structure FabricReceiptTypebarcode
        Dim FabRecid As Long
        Dim barcode As String
        Dim Style As String
        Dim Ipo_No As String
        Dim Buyer As String
        Dim BuyerGroupName As String
        Dim Color As String
        Dim Qty_Received As Long
        Dim Rate As String
        Dim SampleType As String
        Dim FabricType As String
        Dim FabComp As String
        Dim Receiveddate As String
        Dim ChallanRef As String
        Dim Division As String
        Dim Ret As Boolean

    End Structure

    Structure GenFabIssHelp
        Dim Ret As Boolean
        Dim issuesNo As Long
        Dim Issueno As Long
        Dim IssueDt As String
        Dim Unit As String
        Dim unitId As Long
        Dim Company As String
        Dim CompanyId As Integer
        Dim Remarks As String
        Dim Refno As Long
        Dim RefType As String
        Dim wono As Long
    End Structure

    ''' <summary>
    ''' FactoryType has the same five fields with the same types, plus DelDt, so the shared fields
    ''' can be copied across directly.
    ''' </summary>
    Structure GenMasterType
        Dim AccId As Long
        Dim AccName As String
        Dim AccCode As String
        Dim UnitPerProd As Long
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' The array form of GenMasterType, element types unchanged, with one Ret for the whole set.
    ''' </summary>
    Structure GenMasterTypeMulti
        Dim AccId() As Long
        Dim AccName() As String
        Dim AccCode() As String
        Dim UnitPerProd() As Long
        Dim Ret As Boolean
    End Structure

    Structure GeneralDistinctHlp
        Dim Ret As Boolean
        Dim RetVal As String
        Dim RetValID As Long
    End Structure

    ''' <summary>
    ''' The array form of GeneralDistinctHlp: text values in RetVal and Long ids in RetValID, with a
    ''' single Ret.
    ''' </summary>
    Structure GeneralDistinctHlpMulti
        Dim Ret As Boolean
        Dim RetVal() As String
        Dim RetValID() As Long
    End Structure

    Structure IPO
        Dim Ret As Boolean
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim BuyerID As Integer
        Dim Buyer As String
        Dim Style As String
        Dim Qty As Double
        Dim Garment As String
        Dim Company As String
        Dim CompanyId As Integer
    End Structure

    ''' <summary>
    ''' Carries every IPO field with the same types, and adds season, country, destination, rate,
    ''' delivery date and the OrderSlno and ConSlno numbers.
    ''' </summary>
    Structure CountryIPONO
        Dim Ret As Boolean
        Dim Company As String
        Dim Buyer As String
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Article As String
        Dim Garment As String
        Dim Season As String
        Dim CompanyID As Integer
        Dim BuyerID As Integer
        Dim country As String
        Dim CountryID As Integer
        Dim Dest As String
        Dim Qty As Double
        Dim OrderSlno As Integer
        Dim ConSlno As Integer
        Dim Rate As Double
        Dim DelDt As String
    End Structure
    ''' <summary>
    ''' DCInTYPE and DCOUTTYPE have the same layout and types, differing only in the In and Out
    ''' parts of the number and date names, so code handling both can map them field for field.
    ''' </summary>
    Structure DCInTYPE
        Dim Ret As Boolean
        Dim DcInNo As Long
        Dim SDcInNo As Long
        Dim DcInDt As String
        Dim Process As String
        Dim ProcessID As Long
        Dim Vendor As String
        Dim VendorID As Long
        Dim Company As String
        Dim CompanyID As Long
        Dim Remarks As String
        Dim UnitName As String
        Dim UnitID As Long
        Dim Type As String
    End Structure
    Structure DCOUTTYPE
        Dim Ret As Boolean
        Dim DcOutNo As Long
        Dim SDcOutNo As Long
        Dim DcOutDt As String
        Dim Process As String
        Dim ProcessID As Long
        Dim Vendor As String
        Dim VendorID As Long
        Dim Company As String
        Dim CompanyID As Long
        Dim Remarks As String
        Dim UnitName As String
        Dim UnitID As Long
        Dim Type As String
    End Structure
    ''' <summary>
    ''' Lets the user pick one supplier PI header and returns it. StrCond narrows the rows,
    ''' StrHelpCap goes to PopulateControls as its second argument, and StrDefText goes in, trimmed,
    ''' as its fourth.
    ''' </summary>
    Public Function SupplierPIHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As SupplierPIType
        ' ReDim without Preserve discards whatever an earlier lookup left in these shared arrays.
        ' Each array gets 22 slots, 0 to 21, one per selected column.
        ReDim StrColName(21), StrColCap(21), StrColWidth(21)
        ' Index n in StrColName, StrColCap and StrColWidth describes the same column, and it must
        ' match position n of the select list, because the row is read back with Item(n).
        StrColName(0) = "PIID"
        StrColName(1) = "PINO"
        StrColName(2) = "PIDate"
        StrColName(3) = "SupplierID"
        StrColName(4) = "AccName"
        StrColName(5) = "Currency"
        StrColName(6) = "DeliveryDate"
        StrColName(7) = "DueDate"
        StrColName(8) = "PaymentTerms"
        StrColName(9) = "Remarks"
        StrColName(10) = "FactoryId"
        StrColName(11) = "TotalAmount"
        StrColName(12) = "PaidAmount"
        StrColName(13) = "SupplierPINO"
        StrColName(14) = "SupplierPIDate"
        StrColName(15) = "TotalPOQty"
        StrColName(16) = "RatePerPcs"
        StrColName(17) = "ConvertRate"
        StrColName(18) = "TotalRate"
        StrColName(19) = "BillAmount"
        StrColName(20) = "Buyer"
        StrColName(21) = "BuyerId"

        ' Captions equal the column names except at index 4, where AccName is captioned Supplier
        ' Name, and at index 19.
        StrColCap(0) = "PIID"
        StrColCap(1) = "PINO"
        StrColCap(2) = "PIDate"
        StrColCap(3) = "SupplierID"
        StrColCap(4) = "Supplier Name"
        StrColCap(5) = "Currency"
        StrColCap(6) = "DeliveryDate"
        StrColCap(7) = "DueDate"
        StrColCap(8) = "PaymentTerms"
        StrColCap(9) = "Remarks"
        StrColCap(10) = "FactoryId"
        StrColCap(11) = "TotalAmount"
        StrColCap(12) = "PaidAmount"
        StrColCap(13) = "SupplierPINO"
        StrColCap(14) = "SupplierPIDate"
        StrColCap(15) = "TotalPOQty"
        StrColCap(16) = "RatePerPcs"
        StrColCap(17) = "ConvertRate"
        StrColCap(18) = "TotalRate"
        StrColCap(19) = "BillAmont"
        StrColCap(20) = "Buyer"
        StrColCap(21) = "BuyerId"

        ' Only indices 1, 2, 4, 5, 13, 14 and 19 get a nonzero width, 730 in total. The other
        ' fifteen, including PIID, SupplierID, FactoryId and BuyerId, are 0, but they are still
        ' selected and read into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 100
        StrColWidth(14) = 80
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 100
        StrColWidth(20) = 0
        StrColWidth(21) = 0

        ' SQL Server Convert style 103 gives day/month/year text, so PIDate, DeliveryDate and
        ' DueDate reach the record as strings, while SupplierPIDate is selected unconverted. The
        ' left outer join keeps headers with no matching buyer. The where clause drops any header
        ' whose SupplierID has no AccId in tblGenMst.
        HelpQry = " select PIID,PINO,Convert(varchar(20),PIDate,103)as PIDate,SupplierID,AccName,Currency,Convert(varchar(20),DeliveryDate,103)as DeliveryDate,  " & _
                  " Convert(varchar(20),DueDate,103)as DueDate,PaymentTerms,Remarks,FactoryId,TotalAmount,PaidAmount,SPI.SupplierPINO,SPI.SupplierPIDate,SPI.TotalPOQty,SPI.RatePerPcs,SPI.ConvertRate,SPI.TotalRate,SPI.BillAmount,isnull(bm.Buyer,'') as Buyer,bm.buyerId  " & _
                  " from tblGenMst as GM  ,TblSupplierPIHeader as SPI " & _
                  " left outer join tblBuyerMst as bm " & _
              " on (bm.BuyerId=spi.BuyerId) " & _
                  " where SPI.SupplierID=GM.AccId  "
        ' StrCond goes straight after the where clause and before the ordering, so it must be
        ' empty or begin with a connective. For example, " and SPI.FactoryId=3" yields "...where
        ' SPI.SupplierID=GM.AccId   and SPI.FactoryId=3 Order by PINO desc".
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by PINO desc"
        ' A new frmHelp is created on every call. The dialog opens only when PopulateControls
        ' returns True, but HelpDT is read in either case.
        Dim frm As New frmHelp
        ' c starts as a default SupplierPIType: Ret False, numbers 0 and strings Nothing. That
        ' default is what comes back when HelpDT has no rows.
        Dim c As clsGblSearch.SupplierPIType
        If frm.PopulateControls(1, StrHelpCap, 1, VB.Trim(StrDefText), True) = True Then
            frm.ShowDialog()
        End If
        Try
            ' Only row 0 of HelpDT is used; any further rows are ignored.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before any field is converted. If a later conversion throws, the
                ' handler below clears the result, so the caller receives Ret False.
                c.Ret = True

                ' Val reads leading digits and stops at the first character it cannot use, without
                ' throwing. "1,250" gives 1 and "abc" gives 0.
                c.PIID = Val(HelpDT.Rows(0).Item(0))
                c.PINO = Val(HelpDT.Rows(0).Item(1))
                ' The date texts are already day/month/year strings from the query; Trim only
                ' strips surrounding spaces.
                c.PIDate = VB.Trim(HelpDT.Rows(0).Item(2))
                c.SupplierID = VB.Trim(HelpDT.Rows(0).Item(3))
                c.SupplierName = VB.Trim(HelpDT.Rows(0).Item(4))
                c.Currency = VB.Trim(HelpDT.Rows(0).Item(5))
                c.DeliveryDate = VB.Trim(HelpDT.Rows(0).Item(6))
                c.DueDate = VB.Trim(HelpDT.Rows(0).Item(7))
                c.PaymentTerms = VB.Trim(HelpDT.Rows(0).Item(8))

                c.Remarks = VB.Trim(HelpDT.Rows(0).Item(9))
                c.FactoryId = Val(HelpDT.Rows(0).Item(10))
                c.TotalAmount = Convert.ToDouble(VB.Trim(HelpDT.Rows(0).Item(11)))
                c.PaidAmount = Convert.ToDouble(VB.Trim(HelpDT.Rows(0).Item(12)))
                c.SupplierPINo = VB.Trim(HelpDT.Rows(0).Item(13))
                c.SupplierPIDate = VB.Trim(HelpDT.Rows(0).Item(14))
                c.TotalPOQty = Convert.ToDouble(VB.Trim(HelpDT.Rows(0).Item(15)))
                c.RatePerPcs = Convert.ToDouble(VB.Trim(HelpDT.Rows(0).Item(16)))
                c.ConvertRate = Convert.ToDouble(VB.Trim(HelpDT.Rows(0).Item(17)))
                c.TotalRate = Convert.ToDouble(VB.Trim(HelpDT.Rows(0).Item(18)))
                c.BillAmount = Convert.ToDouble(VB.Trim(HelpDT.Rows(0).Item(19)))
                ' Headers without a buyer arrive here as an empty string, because the query wraps
                ' bm.Buyer in isnull.
                c.buyer = VB.Trim(HelpDT.Rows(0).Item(20))
                c.buyerId = Val(HelpDT.Rows(0).Item(21))

            End If
        Catch ex As Exception
            ' Errors are shown as a message box and swallowed. The result is cleared, so the
            ' caller sees Ret False as for a cancelled lookup.
            MsgBox(ex.ToString)
            c = New clsGblSearch.SupplierPIType
        End Try
        Return c
    End Function
    ''' <summary>
    ''' Same pattern as SupplierPIHelp, over supplier PI payment headers, with rows ordered by
    ''' PaymentNO from highest to lowest.
    ''' </summary>
    Public Function SupplierPIPaymentHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As SupplierPIPaymentType
        ' ReDim without Preserve gives each shared array indices 0 to 9 and clears what the
        ' previous lookup stored.
        ReDim StrColName(9), StrColCap(9), StrColWidth(9)
        StrColName(0) = "PaymentID"
        StrColName(1) = "PaymentNO"
        StrColName(2) = "PaymentDate"
        StrColName(3) = "SupplierID"
        StrColName(4) = "AccName"
        StrColName(5) = "Paymode"
        StrColName(6) = "Remarks"
        StrColName(7) = "DueDate"
        StrColName(8) = "TotalAmount"
        StrColName(9) = "Balance"

        StrColCap(0) = "PaymentID"
        StrColCap(1) = "PaymentNO"
        StrColCap(2) = "PaymentDate"
        StrColCap(3) = "SupplierID"
        StrColCap(4) = "Supplier Name"
        StrColCap(5) = "Paymode"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "TotalAmount"
        StrColCap(8) = "Balance"

        ' Only PaymentNO, PaymentDate, the supplier name and Paymode get a width. The supplier
        ' name, at 250, is the widest.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 250
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0

        ' Selects nine columns, PaymentID to Balance, with no Convert on TotalAmount or Balance.
        ' The inner join on SupplierID = AccId returns only payments whose supplier is in
        ' tblGenMst.
        HelpQry = " select PaymentID,PaymentNO,Convert(varchar(20),PaymentDate,103)as PaymentDate,SupplierID,AccName,Paymode,Remarks,TotalAmount, " & _
            "  Balance from TblSupplierPIPaymentHeader as SPI,tblGenMst as GM " & _
             " where SPI.SupplierID=GM.AccId  "
        ' As in SupplierPIHelp, StrCond must be empty or start with a connective. For example, "
        ' and SPI.SupplierID=12" lands just before " Order by PaymentNO desc".
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by PaymentNO desc"
        Dim frm As New frmHelp
        ' A default SupplierPIPaymentType, with Ret False, is returned when HelpDT has no rows.
        Dim c As clsGblSearch.SupplierPIPaymentType
        If frm.PopulateControls(1, StrHelpCap, 1, VB.Trim(StrDefText), True) = True Then
            frm.ShowDialog()

        End If
        Try
            ' Positions 0 to 8 are read in select order.
            If HelpDT.Rows.Count <> 0 Then
                c.Ret = True

                c.PaymentID = Val(HelpDT.Rows(0).Item(0))
                c.PaymentNO = Val(HelpDT.Rows(0).Item(1))
                c.PaymentDate = VB.Trim(HelpDT.Rows(0).Item(2))
                c.SupplierID = VB.Trim(HelpDT.Rows(0).Item(3))
                c.SupplierName = VB.Trim(HelpDT.Rows(0).Item(4))

                c.Paymode = VB.Trim(HelpDT.Rows(0).Item(5))
                c.Remarks = VB.Trim(HelpDT.Rows(0).Item(6))
                c.TotalAmount = VB.Trim(HelpDT.Rows(0).Item(7))
                c.Balance = VB.Trim(HelpDT.Rows(0).Item(8))

            End If
        Catch ex As Exception
            ' A failing read is reported and swallowed. The result is cleared, so the caller sees
            ' Ret False.
            MsgBox(ex.ToString)
            c = New clsGblSearch.SupplierPIPaymentType
        End Try
        Return c
    End Function
    ''' <summary>
    ''' Carries ColorId and ColorDesc like ColorType, but has no ColorCode text field.
    ''' </summary>
    Structure ColorCode
        Dim Ret As Boolean
        Dim ColorId As Integer
        Dim i As String
        Dim ColorDesc As String
    End Structure
    ''' <summary>
    ''' Barcode is an Integer, so it holds values up to 2,147,483,647. Assigning text that is not
    ''' numeric throws at run time.
    ''' </summary>
    Structure FBarCodeType
        Dim FabricIssue_id As Integer
        Dim Barcode As Integer
        Dim Fabric_Type As String
        Dim Fabric_Quality As String
        Dim Fabric_composition As String
        Dim GSM As Double
        Dim Width As Double
        Dim Color As String
        Dim HOD As String
        Dim Buyer As String
        Dim BuyerId As Integer
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Abarcode is also an Integer. Qty and BalQty are Doubles, so fractional quantities are kept.
    ''' </summary>
    Structure GBarCodeType
        Dim SAssortDtlId As Integer
        Dim Abarcode As Integer
        Dim Colour As String
        Dim Size As String
        Dim Qty As Double
        Dim BalQty As Double
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Year and the created and modified values are all Strings, so they compare as text, not as
    ''' dates or numbers.
    ''' </summary>
    Structure BudgetType1
        Dim Ret As Boolean
        Dim BudgetId As Long
        Dim BudgetDate As String
        Dim Year As String
        Dim CreatedBy As String
        Dim CreatedOn As String
        Dim ModifiedBy As String
        Dim ModifiedOn As String
    End Structure
    Structure BASICTEMPLATE_TYPE
        Dim Ret As Boolean
        Dim TemplateId As Long
        Dim TemplateName As String
        Dim BuyerId As Long
        Dim Buyer As String
        Dim DeptId As Long
        Dim Department As String
    End Structure

    ''' <summary>
    ''' VB names are case-insensitive, so ret here is reached as x.Ret just as in the other records.
    ''' </summary>
    Structure BillType
        Dim ret As Boolean
        Dim billsno As Long
        Dim BillNo As Long
        Dim BillDt As String
        Dim PINO As Long
        Dim PIDt As String
        Dim PIamt As Double
        Dim PaymentTerms As String
        Dim BillAmt As Double
        Dim amtdiff As Double
        Dim EnteredBy As String
        Dim userId As Long
        Dim checkedBy As String
        Dim vendor As String
        Dim VendorId As Long
        Dim Company As String
        Dim companyID As Long
        Dim PassedBy As String
        Dim remarks As String
        Dim PoType As String
    End Structure

    ''' <summary>
    ''' IssueNo is a Short, limited to -32,768 to 32,767, while IssuesNo is a Long. Assigning 40000
    ''' to IssueNo throws an OverflowException.
    ''' </summary>
    Structure BomRecType
        Dim ret As Boolean
        Dim BomRecNo As Integer
        Dim BomRecDt As String
        Dim WONO As Integer
        Dim Unit As String
        Dim UnitId As Integer
        Dim IssuesNo As Long
        Dim IssueNo As Short
        Dim IssueDt As String
        Dim Remarks As String
    End Structure

    Structure BuyerCmntType
        Dim Ret As Boolean
        Dim CommentNo As Long
        Dim CommentDt As String
        Dim Refer As String
        Dim OrderNo As String
        Dim Style As String
        Dim ArtNo As String
        Dim Type As String

    End Structure

    ''' <summary>
    ''' Uses Long for every id, including OrderID, unlike IPO, where Orderid is an Integer.
    ''' </summary>
    Structure BudgetType
        Dim Ret As Boolean
        Dim BudgetNo As Long
        Dim BudgetDt As String
        Dim IPONO As Long
        Dim OrderNo As String
        Dim Style As String
        Dim artNo As String
        Dim Company As String
        Dim companyID As Long
        Dim Buyer As String
        Dim BuyerId As Long
        Dim country As String
        Dim CountryId As Long
        Dim ExRate As Double
        Dim Curr As String
        Dim Garment As String
        Dim GarmentID As Long
        Dim Season As String
        Dim SeasonID As Long
        Dim OrderID As Long

    End Structure

    ''' <summary>
    ''' Holds parallel arrays of user id, name, code and department, with one Ret for the whole set.
    ''' </summary>
    Structure AlterMsgSendTo
        Dim UserID() As Integer
        Dim UserName() As String
        Dim UserCOde() As String
        Dim Dept() As String
        Dim Ret As Boolean
    End Structure

    Structure AlertType
        Dim AlertId As Long
        Dim AlCrDt As String
        Dim AlertSubj As String
        Dim AlertMsg As String
        Dim Ret As Boolean
    End Structure

    Structure AccType
        Dim MasterType As String
        Dim MasterName As String
        Dim Ret As Boolean
    End Structure

    Structure ComponentType
        Dim Component As String
        Dim ComponentId As Integer
        Dim Ret As Boolean
    End Structure

    Structure ContentType
        Dim Content As String
        Dim ContentId As Integer
        Dim Ret As Boolean
    End Structure

    Structure Amendtype
        Dim Ret As Boolean
        Dim Buyer As String
        Dim AmendNo As Integer
        Dim AmendDt As String
        Dim CostNo As Integer
        Dim CostDt As String
        Dim Garment As String
        Dim Style As String
        Dim Reference As String
        Dim ArtNo As String
        Dim OrderNo As String
        Dim Fob As Double
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer


    End Structure

    Structure EndorsType
        Dim Ret As Boolean
        Dim DocId As Integer
        Dim DocDt As String
        Dim ShipDt As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim OrderDtls As String
    End Structure

    ''' <summary>
    ''' Keeps SRecNo and PoNo as Strings beside the Integer RecNo, while FabPOType holds PONO as an
    ''' Integer.
    ''' </summary>
    Structure FabGrType
        Dim ret As Boolean
        Dim SRecNo As String
        Dim Finyear As Integer
        Dim RecNo As Integer
        Dim RecDt As String
        Dim DcDt As String
        Dim Vendor As String
        Dim VendorId As Integer
        Dim PurNo As String
        Dim PoNo As String
        Dim Remarks As String
        Dim Curr As String
        Dim PoDt As String
        Dim DelDt As String
        Dim PurType As String
        Dim PoType As String
        Dim DcNo As String
        Dim Company As String
        Dim CompanyId As Integer
        Dim ToUnit As Integer

    End Structure

    ''' <summary>
    ''' DivId is a Long, as in DivisionType, so a division picked there can be copied here
    ''' unchanged.
    ''' </summary>
    Structure GarmentType
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Type As String
        Dim TypeName As String
        Dim Gender As String
        Dim Ret As Boolean
        Dim division As String
        Dim DivId As Long

    End Structure

    ''' <summary>
    ''' ApxQty is a Double, so approximate quantities can carry fractions. ApxdelDt is text, like
    ''' the other dates.
    ''' </summary>
    Structure EnqType
        Dim EnqsNo As Integer
        Dim EnqNo As Integer
        Dim EnqDt As String
        Dim Company As String
        Dim CompanyID As Integer
        Dim Buyer As String
        Dim BuyerID As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Country As String
        Dim CountryId As Integer
        Dim status As String
        Dim ApxQty As Double
        Dim ApxdelDt As String
        Dim Remarks As String
        Dim FSource As String
        Dim Tsource As String
        Dim QtyUnit As String
        Dim Fabric As String
        Dim Ret As Boolean

    End Structure

    ''' <summary>
    ''' The only record in this class part with no Ret member, so callers cannot tell from it
    ''' whether a lookup succeeded.
    ''' </summary>
    Structure GeneralStruc
        Dim YarnReq As Boolean
        Dim TrimCode As String
        Dim FabCode As String
        Dim YarnCode As String
    End Structure


    ''' <summary>
    ''' Pincode is a String, so leading zeros, as in 0123, survive.
    ''' </summary>
    Structure CompanyType
        Dim CompanyId As Long
        Dim Company As String
        Dim ShCode As String
        Dim Addr1 As String
        Dim Addr2 As String
        Dim Addr3 As String
        Dim Area As String
        Dim City As String
        Dim State As String
        Dim Country As String
        Dim Pincode As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Matches GenMasterType field for field, plus DelDt.
    ''' </summary>
    Structure FactoryType
        Dim AccId As Long
        Dim AccName As String
        Dim AccCode As String
        Dim UnitPerProd As Long
        Dim Ret As Boolean
        Dim DelDt As String
    End Structure

    ''' <summary>
    ''' AccType holds the account type as text. ShCode sits where GenMasterType has AccCode.
    ''' </summary>
    Structure CompanyBankType
        Dim AccId As Long
        Dim AccName As String
        Dim ShCode As String
        Dim AccType As String
        Dim Ret As Boolean
    End Structure

    Structure CountType
        Dim CountId As Integer
        Dim Count As String
        Dim CntCns As String
        Dim Reed As String
        Dim Pick As String
        Dim Ret As Boolean
    End Structure

    Structure CountryType
        Dim Country As String
        Dim CountryId As Integer
        Dim Currency As String
        Dim Symbol As String
        Dim dblExchange As Double
        Dim IntegerPart As String
        Dim RealPart As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' The array form of CountryType's first five fields, without IntegerPart and RealPart, with
    ''' one Ret.
    ''' </summary>
    Structure CountryTypeNew
        Dim Country() As String
        Dim CountryId() As Integer
        Dim Currency() As String
        Dim Symbol() As String
        Dim dblExchange() As Double
        Dim Ret As Boolean
    End Structure

    Structure DcMachtype
        Dim Ret As Boolean
        Dim SrNo As String
        Dim Machine As String
        Dim MachineID As Integer
        Dim Brand As String
        Dim Machinetype As String
        Dim TypeId As Integer
    End Structure

    Structure DivisionType
        Dim Ret As Boolean
        Dim Division As String
        Dim DivId As Long
    End Structure

    Structure CatType
        Dim CatId As Integer
        Dim CatDesc As String
        Dim Ret As Boolean
    End Structure

    Structure ColorType
        Dim ColorCode As String
        Dim ColorId As Integer
        Dim ColorDesc As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Stock is text, while StockQty, StockQtyA and StockQtyB are Doubles. FabRate and Rate are
    ''' separate Double fields.
    ''' </summary>
    Structure FabItemType
        Dim ItemCode As String
        Dim ItemCodeNew As String
        Dim FabId As Integer
        Dim FabType As String
        Dim FabTypeID As Integer
        Dim Content As String
        Dim ContentId As Integer
        Dim CntCns As String
        Dim CountId As Integer
        Dim Color As String
        Dim FabName As String
        Dim Width As String
        Dim FabRef As String
        Dim FabRate As Double
        Dim FabWeaveId As Integer
        Dim FabWeaveType As String
        Dim Stock As String
        Dim POSLNO As Long
        Dim Unit As String
        Dim WidthUnit As String
        Dim Ret As Boolean
        Dim StockQty As Double
        Dim StockQtyA As Double
        Dim StockQtyB As Double
        Dim Rate As Double
    End Structure

    Structure FabRecStyleType
        Dim Style As String
        Dim FabRecDtlid As Integer
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' This is the result of FabPORecHelp, and Ret False means nothing was returned.
    ''' PurNo is kept as text and is the first visible column, captioned PoNo. PONO is the numeric
    ''' order key.
    ''' </summary>
    Structure FabPOType
        Dim Ret As Boolean
        Dim PurNo As String
        Dim Finyear As Integer
        Dim PONO As Integer
        Dim PoDt As String
        Dim DelDt As String
        Dim Reference As String
        Dim Curr As String
        Dim vendorId As Integer
        Dim Vendor As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim IpoNo As Integer
        Dim OrderNo As String
        Dim OrderId As Integer
        Dim Style As String
        Dim ArtNo As String
        Dim ProcessPurNo As Integer
        Dim ProcessPoNo As Integer
        Dim PoType As String
        Dim Source As String
        Dim PurType As String
        Dim Company As String
        Dim CompanyId As Long
        Dim Tounit As Integer
        Dim Issueno As String
        Dim RecNo As String
        Dim wono As Integer

    End Structure

    Structure FabPurUnitType
        Dim Ret As Boolean
        Dim UnitName As String
        Dim Type As String
        Dim TypeId As Integer
    End Structure

    ''' <summary>
    ''' PONO and VendorId are Strings here, while FabPOType holds PONO and vendorId as Integers.
    ''' Moving non-numeric text into those Integers throws.
    ''' </summary>
    Structure FabQcType
        Dim Ret As Boolean
        Dim QcSno As Integer
        Dim QcNo As Integer
        Dim QcDt As String
        Dim Purno As String
        Dim PONO As String
        Dim Vendor As String
        Dim VendorId As String
        Dim RecSNo As Integer
        Dim RecNo As Integer
        Dim Remarks As String
        Dim RecDt As String
        Dim DcDt As String
        Dim PoType As String
        Dim ToUnit As Integer
        Dim Company As String
    End Structure

    ''' <summary>
    ''' PONO, RecNo and VendorId are Longs, so values from FabPOType's or FabGrType's Integer fields
    ''' fit without loss.
    ''' </summary>
    Structure FabRetType
        Dim Ret As Boolean
        Dim RetSno As Long
        Dim RetNo As Long
        Dim RetDt As String
        Dim PurNo As String
        Dim PONO As Long
        Dim RecSno As Long
        Dim RecNo As Long
        Dim VendorId As Long
        Dim Vendor As String
        Dim Purpose As String
        Dim CompanyID As Long
        Dim Company As String
        Dim PoType As String
        Dim RecType As String
        Dim RecDt As String
    End Structure

End Class
