' Declares the record shapes nested in clsGblSearch: one Structure per kind of lookup, each a flat
' set of ids, names, codes, quantities and mostly text dates, with most of them carrying a Boolean
' Ret beside the data. A few (IPONOMulti, IPOandStyleHelp, MerchMultiBudgetCompare,
' ProdProcessTypeMulti, TAIPONOMulti, TrackMulti) hold one array per column, so one instance can
' carry many rows. Because these are Structures, assigning one variable to another copies the
' scalar fields, while array fields in the copy still refer to the same arrays. Option Strict Off
' lets values move between differing field types, such as a Long id into an Integer or a String
' into a Boolean, with the conversion checked only at run time.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Partial Public Class clsGblSearch

    ''' <summary>
    ''' One order line in full: company, buyer, season, garment and country each appear as a name
    ''' plus a numeric id, and nothing in the structure ties a name to its id, so code that fills it
    ''' has to take both from the same row. OrderDt, IPODt, ShipDt and the two lock dates are
    ''' Strings, so comparing or sorting them compares text, e.g. "10/01" sorts before "9/30".
    ''' </summary>
    Public Structure IPONO
        Dim Ret As Boolean
        Dim Company As String
        Dim Buyer As String
        ''' <summary>
        ''' Integer here, while JobFabGrType.IpoNo and OrderType.IpoNo are Strings; with Option
        ''' Strict Off, moving a String such as "1234" into this field converts at run time, and
        ''' text that is not a number throws InvalidCastException.
        ''' </summary>
        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Article As String
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Season As String
        Dim SeasonID As Integer
        Dim CompanyID As Integer
        Dim BuyerID As Integer
        Dim country As String
        Dim CountryID As Integer
        Dim OrderDt As String
        Dim WoQty As Double
        Dim FabSpec As String
        Dim TrimSpec As String
        Dim Qty As Double
        Dim GarmentType As String
        Dim IPODt As String
        Dim DocQty As Double
        Dim FLockDt As String
        Dim TLockDt As String
        Dim ShipDt As String
        Dim PropSpec As String
        Dim Curr As String
        Dim ExRate As Double
        ''' <summary>
        ''' Double here but Integer in IPOsOnly; assigning this value to an Integer rounds to the
        ''' nearest whole number with ties to even, so 2.5 becomes 2 and 3.5 becomes 4, and a value
        ''' beyond the Integer range throws OverflowException.
        ''' </summary>
        Dim CostNo As Double
        Dim ModelNo As String
        Dim Dest As String
        Dim FactoryPrice As Double
        Dim CMCostDzn As Double
        Dim ShipMode As String
        Dim Rate As Double
        ''' <summary>
        ''' DivisionId, sampleId, BuyerGrpId and UserId are Long while the ids above are Integer, so
        ''' copying one of these into an Integer field overflows once the value passes
        ''' 2,147,483,647.
        ''' </summary>
        Dim DivisionId As Long
        Dim Division As String
        Dim sampletype As String
        Dim sampleId As Long
        Dim BuyerGrpId As Long
        Dim BuyerGrp As String
        Dim UserId As Long
        Dim UserName As String
        Dim Sample As String
    End Structure
    ''' <summary>
    ''' Mirrors IPONO from Ret through ShipMode in the same order, with every field except Ret
    ''' turned into an array. Each array is separate and Nothing until allocated, so nothing keeps
    ''' their lengths equal; code reading element i of one array has to check that the others reach
    ''' index i too.
    ''' </summary>
    Public Structure IPONOMulti
        Dim Ret As Boolean
        Dim Company As String()
        Dim Buyer As String()
        Dim Ipono As Integer()
        Dim Orderid As Integer()
        Dim OrderNo As String()
        Dim Style As String()
        Dim Article As String()
        Dim Garment As String()
        Dim GarmentId As Integer()
        Dim Season As String()
        Dim SeasonID As Integer()
        Dim CompanyID As Integer()
        Dim BuyerID As Integer()
        Dim country As String()
        Dim CountryID As Integer()
        Dim OrderDt As String()
        Dim WoQty As Double()
        Dim FabSpec As String()
        Dim TrimSpec As String()
        Dim Qty As Double()
        Dim GarmentType As String()
        Dim IPODt As String()
        Dim DocQty As Double()
        Dim FLockDt As String()
        Dim TLockDt As String()
        Dim ShipDt As String()
        Dim PropSpec As String()
        Dim Curr As String()
        Dim ExRate As Double()
        Dim CostNo As Double()
        Dim ModelNo As String()
        Dim Dest As String()
        Dim FactoryPrice As Double()
        Dim CMCostDzn As Double()
        Dim ShipMode As String()
    End Structure

    ''' <summary>
    ''' One IPO with trim, finished-fabric and yarn PO numbers, each kept as an Id and a No pair of
    ''' separate Integers that the structure does not relate, plus supplier, company, buyer and
    ''' Merchand as name-and-id pairs.
    ''' </summary>
    Public Structure IPONoType
        Dim Ret As Boolean
        Dim IpoNo As Integer
        Dim Style As String
        Dim VendorId As Integer
        Dim Supplier As String
        Dim CompanyId As Integer
        Dim Company As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim TrimPoId As Integer
        Dim TrimPoNo As Integer
        Dim ItemDesc As String

        Dim FinFabricPoId As Integer
        Dim FinFabricPoNo As Integer

        Dim YarnPoId As Integer
        Dim YarnPoNo As Integer
        Dim MerchandId As Integer
        Dim Merchand As String
    End Structure

    ''' <summary>
    ''' Holds only two String arrays; IpoNo is String() here though IPO numbers are Integer in
    ''' IPONO, so an element read back as a number needs converting, and an element with non-numeric
    ''' text cannot become an Integer.
    ''' </summary>
    Public Structure IPOandStyleHelp
        Dim Ret As Boolean
        Dim IpoNo() As String
        Dim Style() As String
    End Structure
    Public Structure IPOs
        Dim IPONO As Integer
        ''' <summary>
        ''' A Date, unlike the String dates in most other structures here, so an unset instance
        ''' holds Date.MinValue (1/1/0001) rather than Nothing, and comparisons on it are
        ''' chronological, not textual.
        ''' </summary>
        Dim IPODate As Date
        Dim OrderNo As String
        Dim OrderId As Integer
        Dim BuyerId As Integer
        Dim Buyer As String

        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' TotalQty is Long and CostNo, CostSno, SampleNo and SamplesNo are Integer, so values taken
    ''' from the Double fields of IPONO, such as Qty or CostNo, are rounded on assignment under
    ''' Option Strict Off, e.g. 149.5 becomes 150 and 148.5 becomes 148.
    ''' </summary>
    Public Structure IPOsOnly
        Dim CompanyID As Integer
        Dim Company As String
        Dim IPONO As Integer
        Dim IPODate As Date
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim TotalQty As Long
        Dim StyleNo As String
        Dim Fabric As String
        Dim SeasonID As Integer
        Dim Season As String
        Dim GarmentID As Integer
        Dim Garment As String
        Dim OrderId As Integer
        Dim Ret As Boolean
        Dim CostNo As Integer
        Dim CostSno As Integer
        Dim SampleNo As Integer
        Dim SamplesNo As Integer
        Dim JWPNo As String
        Dim Department As String
        Dim DeptId As Integer
        Dim SCountryId As Integer
        Dim CountryName As String
        Dim DivisionId As Long
        Dim Division As String
        ''' <summary>
        ''' VB names are case-insensitive, so this field is reached as orderno or OrderNo alike, and
        ''' the structure can hold only one member of that name.
        ''' </summary>
        Dim orderno As String
        Dim modelNo As String
        Dim BuyerGrp As String
        Dim buyerGrpId As Long
        Dim userName As String
        Dim sample As String
    End Structure

    ''' <summary>
    ''' The flag here is spelled ret in lower case; VB ignores case in names, so code written
    ''' against Ret in the other structures reads this field the same way.
    ''' </summary>
    Public Structure Instruction
        Dim ret As Boolean
        Dim Inst As String
    End Structure


    ''' <summary>
    ''' In an unset instance both Strings are Nothing and TypeId is 0, so a TypeId of 0 alone cannot
    ''' tell a filled row with id 0 from one never filled.
    ''' </summary>
    Public Structure ItemType
        Dim ItemType As String
        Dim TypeId As Integer
        Dim Type As String
        Dim Ret As Boolean
    End Structure


    ''' <summary>
    ''' IpoNo and OrderId are Strings here though they are Integer in IPONO and Long in OrderType,
    ''' and RecDt and DcDt are text, so comparisons on any of them are string comparisons unless the
    ''' values are converted first.
    ''' </summary>
    Public Structure JobFabGrType
        Dim ret As Boolean
        Dim RecSno As Integer
        Dim RecNo As Integer
        Dim RecDt As String
        Dim DcDt As String
        Dim DcNo As String
        Dim Remarks As String
        Dim IpoNo As String
        Dim OrderNo As String
        Dim Buyer As String
        Dim BuyerId As Integer
        Dim OrderId As String
        Dim Company As String
        Dim CompanyId As Integer
        Dim RecType As String
        Dim GateNo As String
    End Structure

    ''' <summary>
    ''' All ids and ShipNo are Long; invDt and entryDt are Strings, so nothing in the structure
    ''' checks that they hold a valid date.
    ''' </summary>
    Public Structure KShipType
        Dim Ret As Boolean
        Dim ShipNo As Long
        Dim invDt As String
        Dim entryDt As String
        Dim InvNo As String
        Dim Remarks As String
        Dim company As String
        Dim CompanyId As Long
        Dim Buyer As String
        Dim BuyerId As Long
    End Structure

    ''' <summary>
    ''' CreatedBy and ModifiedBy are Strings here, whereas structSalesCountries keeps them as Long
    ''' ids, so the two cannot be copied field for field without conversion. LCValue is a Double, so
    ''' amounts are binary floating point and can show rounding in the last places, e.g. 0.1 + 0.2
    ''' gives 0.30000000000000004.
    ''' </summary>
    Public Structure LCReqNoType
        Dim Ret As Boolean
        Dim LCReqId As Long
        Dim LCRequestDate As String
        Dim Companyid As Long
        Dim Factoryid As Long
        Dim FactoryName As String
        Dim LcExpiryDateEneded As String
        Dim Currency As String
        Dim LCValue As Double
        Dim ShipDate As String
        Dim PresentationPeriod As String
        Dim BankId As Long
        Dim BankName As String
        Dim GoodsDesc As String
        Dim AttnPerson As String
        Dim Payment As String
        Dim CreatedBy As String
        Dim CreatedDate As String
        Dim ModifiedBy As String
        Dim ModifiedDate As String
    End Structure

    ''' <summary>
    ''' Ties one invoice to one LC, each as a text number, a Long id and a text date, plus company,
    ''' Buyer, Agent and Cons, each as a name with a Long id.
    ''' </summary>
    Public Structure LCType
        Dim Ret As Boolean
        Dim InvNO As String
        Dim InvId As Long
        Dim InvDt As String
        Dim LcNo As String
        Dim LcId As Long
        Dim LcDt As String
        Dim company As String
        Dim CompanyId As Long
        Dim Buyer As String
        Dim BuyerId As Long
        Dim Agent As String
        Dim AgentId As Long
        Dim Cons As String
        Dim ConsID As Long
    End Structure
    ''' <summary>
    ''' The flag is spelled REt; VB names ignore case, so it is the same Ret member that code uses
    ''' on the other structures. UnitId with Unit and UserId with User repeat the name-and-id
    ''' pairing, all as Integer ids.
    ''' </summary>
    Public Structure MDCINType
        Dim REt As Boolean
        Dim DcInNo As Integer
        Dim DcInDt As String
        Dim DcoutNo As Integer
        Dim DcoutDt As String
        Dim Unit As String
        Dim UnitId As Integer
        Dim Remarks As String
        Dim UserId As Integer
        Dim User As String
    End Structure
    ''' <summary>
    ''' FromUnit with FromID and ToUnit with ToId are two name-and-id pairs; nothing in the
    ''' structure stops both sides naming the same unit.
    ''' </summary>
    Public Structure MDCOUTTYPE
        Dim Ret As Boolean
        Dim DcOutNo As Integer
        Dim DcOutDt As String
        Dim FromUnit As String
        Dim FromID As Integer
        Dim ToUnit As String
        Dim ToId As Integer
        Dim CarriedBy As String
        Dim Transport As String
        Dim Remarks As String
    End Structure

    Public Structure MachType
        Dim Ret As Boolean
        Dim Type As String
        Dim TypeId As Integer
    End Structure

    ''' <summary>
    ''' Array form of UsersType from userid through Sup2, without PatDeptId and SampDeptId; PatDept
    ''' and SampleDept are String arrays here, while UserType keeps them as single Booleans.
    ''' </summary>
    Public Structure MerchMultiBudgetCompare
        Dim Ret As Boolean
        Dim userid As Integer()
        Dim UserCode As String()
        Dim UserName As String()
        Dim Dept As String()
        Dim PatDept As String()
        Dim SampleDept As String()
        Dim Designation As String()
        Dim MailId As String()
        Dim Sup1 As String()
        Dim Sup2 As String()
    End Structure

    ''' <summary>
    ''' UserId is Long here but userid is Integer in UsersType, so copying a MerchType id into
    ''' UsersType throws OverflowException above 2,147,483,647.
    ''' </summary>
    Public Structure MerchType
        Dim Ret As Boolean
        Dim UserId As Long
        Dim UserCode As String
        Dim UserName As String
    End Structure

    ''' <summary>
    ''' OrderId, BuyerId, Division_Id and F_SeasonId are Long, while IpoNo and F_CostNO are Strings;
    ''' under Option Strict Off an IpoNo assigned from an Integer becomes its decimal text, e.g.
    ''' 1045 becomes "1045".
    ''' </summary>
    Public Structure OrderType
        Dim ret As Boolean
        Dim OrderNo As String
        Dim OrderId As Long
        Dim Style As String
        Dim ArtNo As String
        Dim IpoNo As String

        Dim Buyer As String
        Dim BuyerId As Long

        Dim GarmentType As String

        Dim Division_Id As Long
        Dim F_SeasonId As Long
        Dim F_CostNO As String

        Dim Division As String
        Dim Season As String
        Dim ModelNo As String
    End Structure
    Public Structure OthGRType
        Dim Ret As Boolean
        Dim Recsno As Long
        Dim RecNo As Long
        Dim PONO As Long
        Dim Vendor As String
        Dim VendorId As Long
        Dim RecDt As String
        Dim DcNo As String
        Dim DcDt As String
        Dim PurNo As String
        Dim Remarks As String
        ''' <summary>
        ''' Int32 is the same type as Integer; Tounit holds a number while Company holds a name, and
        ''' this structure has no company id beside it.
        ''' </summary>
        Dim Tounit As Int32
        Dim Company As String
    End Structure

    Public Structure PPMType
        Dim Ret As Boolean
        Dim PPId As Integer
        Dim PPDesc As String
        Dim Type As String
    End Structure

    ''' <summary>
    ''' Same name-and-id layout as SampleType for company, buyer, garment and country, but without
    ''' ArtNo, job or season fields; PatDt is text.
    ''' </summary>
    Public Structure PatType
        Dim PatNo As Integer
        Dim PatDt As String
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
        Dim Ret As Boolean
    End Structure

    Public Structure PosType
        Dim Ret As Boolean
        Dim Position As String
    End Structure

    ''' <summary>
    ''' BillAmt, PIamt and amtdiff are separate Doubles; the structure computes none of them, so
    ''' amtdiff holds whatever was stored. EnteredBy, checkedBy and PassedBy are names only, with
    ''' userId the one user id among them.
    ''' </summary>
    Public Structure ProcBillType
        Dim ret As Boolean
        Dim sBillNo As Long
        Dim BillNo As Long
        Dim BillDt As String
        Dim PINO As String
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
        Dim Type As String
        Dim Process As String
        Dim ProcessId As Long
        Dim Unit As String
        Dim UnitId As Long
        Dim Unittype As String
    End Structure
    ''' <summary>
    ''' PurNo, PoNo and RefNo are Long; Approved is a String rather than a Boolean, so any test on
    ''' it is a text comparison.
    ''' </summary>
    Public Structure ProcPoType
        Dim Ret As Boolean
        Dim PurNo As Long
        Dim PoNo As Long
        Dim PoDt As String
        Dim DelDt As String
        Dim vendor As String
        Dim vendorId As Long
        Dim Remarks As String
        Dim Company As String
        Dim CompanyId As Long
        Dim Process As String
        Dim ProcessId As Long
        Dim RefNo As Long
        Dim Deliverto As String
        Dim Amount As Double
        Dim ProcessDesc As String
        Dim Approved As String
    End Structure
    Public Structure ProcessMstType
        Dim ProcessId As Integer
        Dim Process As String
        Dim ShCode As String
        Dim Type As String
        Dim JobWork As String
        ''' <summary>
        ''' POAllow, RecAllow and IssueAllow are Decimal, so they keep exact decimal fractions,
        ''' unlike the Double amounts elsewhere in this file; assigning one to an Integer rounds
        ''' ties to even, so 2.5 becomes 2.
        ''' </summary>
        Dim POAllow As Decimal
        Dim RecAllow As Decimal
        Dim IssueAllow As Decimal
        Dim SpecName As String
        Dim POName As String
        Dim RecName As String
        Dim RetName As String
        Dim QcName As String
        Dim IssName As String
        Dim PoApp As String
        Dim GarmentType As String
        Dim Ret As Boolean
    End Structure

    Public Structure ProcessType
        Dim Process As String
        Dim ProcessID As Integer
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' ProdProcessTypeMulti below mirrors every data field of this structure as arrays except the
    ''' last one.
    ''' </summary>
    Public Structure ProdProcessType
        Dim Ret As Boolean
        Dim ProdProcessId As Integer
        Dim ProdName As String
        Dim ProdPurchase As String
        Dim PaidByTorsatra As String
    End Structure
    ''' <summary>
    ''' ProdProcessId, ProdName and ProdPurchase are separate arrays, so equal length is up to the
    ''' code that fills them, and each is Nothing until allocated.
    ''' </summary>
    Public Structure ProdProcessTypeMulti
        Dim Ret As Boolean
        Dim ProdProcessId As Integer()
        Dim ProdName As String()
        Dim ProdPurchase As String()
    End Structure

    ''' <summary>
    ''' Ret is a String here, unlike the Boolean Ret elsewhere; under Option Strict Off assigning
    ''' True stores the text "True", and reading it back as a Boolean works only for text such as
    ''' "True", "False" or a number, where any nonzero number gives True.
    ''' </summary>
    Public Structure RefType
        Dim Ref As String
        Dim Ret As String
    End Structure

    Public Structure SType
        Dim Ret As Boolean
        Dim SampleType As String
        ''' <summary>
        ''' Long here but Integer in SampleCutSlipType and SampleDispatchType, so copying this id
        ''' into either of them overflows above 2,147,483,647.
        ''' </summary>
        Dim STypeId As Long
    End Structure
    ''' <summary>
    ''' Holds ProgNo, SampsNo with SampNo, and JobNo as Longs, each beside its own text date
    ''' (EntryDt, SampDt, jobDt).
    ''' </summary>
    Public Structure SampSizeType
        Dim Ret As Boolean
        Dim ProgNo As Long
        Dim EntryDt As String
        Dim SampsNo As Long
        Dim SampNo As Long
        Dim SampDt As String
        Dim JobNo As Long
        Dim jobDt As String
        Dim Buyer As String
        Dim BuyerId As Long
        Dim OrderNo As String
        Dim Style As String
    End Structure
    ''' <summary>
    ''' SCutSlipNo and SCutSlipId are separate Integers; SampleDispatchType repeats both, so a
    ''' dispatch record can carry the same cut slip pair.
    ''' </summary>
    Public Structure SampleCutSlipType
        Dim SCutSlipNo As Integer
        Dim SCutSlipId As Integer
        Dim SCutslipDate As String
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim STypeId As Integer
        Dim SampleType As String
        Dim StylishId As Integer
        Dim Style As String
        Dim GarmentId As Integer
        Dim Garment As String
        Dim Company_id As Integer
        Dim Company As String
        ''' <summary>
        ''' Fiscal_Year is text, while TrimQcType keeps Finyear as an Integer, so the two do not
        ''' compare directly without conversion.
        ''' </summary>
        Dim Fiscal_Year As String
        Dim BoxNo As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Adds dispatch number, id, date and DispatchTo with its id to the cut slip fields; the style
    ''' id is StyleId here but StylishId in SampleCutSlipType, so code copying between the two maps
    ''' that field by hand.
    ''' </summary>
    Public Structure SampleDispatchType

        Dim DispatchNo As Integer
        Dim DispatchId As Integer
        Dim DispatchDate As String
        Dim DispatchToId As Integer
        Dim DispatchTo As String

        Dim SCutSlipId As Integer
        Dim SCutSlipNo As Integer
        Dim BuyerId As Integer
        Dim Buyer As String
        Dim STypeId As Integer
        Dim SampleType As String
        Dim SeasonId As Integer
        Dim Season As String
        Dim StyleId As Integer
        Dim Style As String
        Dim GarmentId As Integer
        Dim Garment As String


        Dim Company_id As Integer
        Dim Company As String
        Dim Fiscal_Year As String

        Dim Ret As Boolean


    End Structure
    ''' <summary>
    ''' JobNo is Long while the other ids are Integer; SampSNo and SampNo are two separate numbers
    ''' held for one sample.
    ''' </summary>
    Public Structure SampleType
        Dim SampSNo As Integer
        Dim SampNo As Integer
        Dim SampDt As String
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
        Dim ArtNo As String
        Dim JobNo As Long
        Dim jobDt As String
        Dim Season As String
        Dim SeasonId As Integer
        Dim Ret As Boolean
    End Structure
    Public Structure SeasonType
        Dim Season As String
        Dim SeasonId As Integer
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' OrdQTy, AlShipQty, BalQty and ShipQty are independent Doubles that the structure does not
    ''' relate, while CancelQty is Long, so a fractional cancel value assigned to it rounds to the
    ''' nearest whole, ties to even: 2.5 becomes 2.
    ''' </summary>
    Public Structure ShipIpoNoType
        Dim Ret As Boolean
        Dim OrderNo As String
        Dim IpoNo As Long
        Dim OrderId As Long
        Dim Style As String
        Dim Country As String
        Dim countryId As Long
        Dim color As String
        Dim Dest As String
        Dim Mode As String
        Dim curr As String
        Dim OrdQTy As Double
        Dim AlShipQty As Double
        Dim BalQty As Double
        Dim ShipQty As Double
        Dim Unit As String
        Dim Rate As Double
        Dim Amount As Double
        Dim Shiptype As String
        Dim Remarks As String
        Dim slno As Long
        Dim ID As Long
        Dim CancelQty As Long
    End Structure
    Public Structure SizeType
        Dim SizeId As Integer
        Dim Sizes As String
        Dim SizeSlno As Integer
        Dim Ret As Boolean
    End Structure
    Public Structure StyleType
        Dim ret As Boolean
        Dim style As String
    End Structure

    Public Structure StylishType
        Dim StylishDesc As String
        Dim StylishId As Integer
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' ConfimBy is the Integer user id and UserName the name; Qty is Integer here but Double in
    ''' IPONO, so a quantity of 10.5 copied in becomes 10 and 11.5 becomes 12.
    ''' </summary>
    Public Structure SupplierCostNo
        Dim Ret As Boolean
        Dim SuppCostNo As Integer
        Dim CostDt As String
        Dim Style As String
        Dim Ipono As Integer
        Dim Orderno As String
        Dim DelDt As String
        Dim OrderId As Integer
        Dim ConfimCost As Double
        Dim ConfimBy As Integer
        Dim UserName As String
        Dim ConfirmDt As String
        Dim AvgCost As Double
        Dim SuppCost As Double
        Dim Gender As String
        Dim Unit As String
        Dim SupplierId As Integer
        Dim AccName As String
        Dim Company As String
        Dim CompanyId As Integer
        Dim Garment As String
        Dim Qty As Integer
        Dim BuyerId As Integer
        Dim Buyer As String
    End Structure
    ''' <summary>
    ''' TotalAmount and Balance are Doubles held side by side; the structure stores Balance as given
    ''' rather than deriving it from the total.
    ''' </summary>
    Public Structure SupplierPIPaymentType


        Dim PaymentID As Long
        Dim PaymentNO As Long
        Dim PaymentDate As String
        Dim CompanyID As Long
        Dim SupplierID As Long
        Dim Paymode As String
        Dim Remarks As String
        Dim TotalAmount As Double
        Dim Balance As Double
        Dim SupplierName As String
        Dim Ret As Boolean

    End Structure
    Public Structure SupplierPIType
        Dim PIID As Long
        Dim PINO As Long
        Dim PIDate As String
        Dim CompanyID As Long
        Dim SupplierID As Long
        Dim Currency As String
        Dim DeliveryDate As String
        Dim DueDate As String
        Dim PaymentTerms As String
        Dim Remarks As String
        Dim FactoryId As Long
        ''' <summary>
        ''' PaidAmount is Long while TotalAmount and BillAmount are Double; under Option Strict Off
        ''' a paid amount of 1250.75 stored here becomes 1251, and 12.5 becomes 12 because ties
        ''' round to even.
        ''' </summary>
        Dim PaidAmount As Long
        Dim TotalAmount As Double
        Dim SupplierName As String
        Dim SupplierPINo As String
        Dim SupplierPIDate As String
        Dim TotalPOQty As Double
        Dim RatePerPcs As Double
        Dim ConvertRate As Double
        Dim TotalRate As Double
        Dim BillAmount As Double
        Dim buyer As String
        Dim buyerId As Long
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Column arrays for buyer, quantity, IPO, style, ship date and order; OrderQty is Double() and
    ''' BuyerID, Ipono and OrderID are Integer(), matching the scalar types of the same fields in
    ''' IPONO.
    ''' </summary>
    Public Structure TAIPONOMulti
        Dim Ret As Boolean
        Dim Buyer As String()
        Dim OrderQty As Double()
        Dim Ipono As Integer()
        Dim Style As String()
        Dim ShipDt As String()
        Dim BuyerID As Integer()
        Dim OrderNo As String()
        Dim OrderID As Integer()
    End Structure
    Public Structure TaxType
        Dim Ret As Boolean
        Dim TaxName As String
        Dim TaxID As Integer
        Dim taxPer As Double
        Dim SurCharge As Double
        Dim SubTaxName As String
        ''' <summary>
        ''' A Char, so assigning a String under Option Strict Off keeps only its first character,
        ''' e.g. "VAT" becomes "V".
        ''' </summary>
        Dim SubType As Char
    End Structure
    Public Structure TrackMulti
        Dim Ret As Boolean
        Dim TrackId As Integer()
        Dim TrackName As String()
    End Structure
    ''' <summary>
    ''' Single-row form of TrackMulti, whose TrackId and TrackName are parallel arrays of the same
    ''' two types.
    ''' </summary>
    Public Structure TrackNames
        Dim TrackId As Integer
        Dim TrackName As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' Holds two rate fields, TrimRate and Rate, and three unit fields, Unit, UOM with UOMID and
    ''' RateUOM with RateUOMID; the structure converts between none of them. StockReq and Active are
    ''' Strings rather than Booleans.
    ''' </summary>
    Public Structure TrimCodeType
        Dim Ret As Boolean
        Dim TrimID As Long
        Dim ItemCode As String
        Dim TrimType As String
        Dim TrimContent As String
        Dim TypeID As Long
        Dim ContentID As Long
        Dim TrimDesc As String
        Dim TrimColor As String
        Dim TrimSize As String
        Dim TrimStyle As String
        Dim TrimRate As Double
        Dim Stock As Double
        Dim Unit As String

        Dim StockReq As String
        Dim UOM As String
        Dim UOMID As Integer
        Dim RateUOM As String
        Dim RateUOMID As Integer
        Dim Currency As String
        Dim Rate As Double
        Dim Active As String
        Dim Itemtype As String
        Dim CostSampleNo As Integer
        Dim CostsSamplesNo As Integer
        Dim Cons As Double

        Dim Allow As Double
        Dim Source As String
        Dim Remarks As String


        Dim catId As Integer
        Dim CatDesc As String
    End Structure


    ''' <summary>
    ''' PurNo is a String and PONO an Integer here, while ProcPoType holds both as Long; Trim_Po_ID
    ''' is a separate Integer from PONO.
    ''' </summary>
    Public Structure TrimPOType
        Dim Ret As Boolean
        Dim PurNo As String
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
        Dim ProcessPoNo As Integer
        Dim PoType As String
        Dim Source As String

        Dim PurType As String
        Dim Company As String
        Dim CompanyId As Long
        Dim tounit As Integer
        Dim Trim_Po_ID As Integer
    End Structure
    Public Structure TrimQcType
        Dim Ret As Boolean
        Dim QcSNo As Integer
        Dim Finyear As Integer
        Dim QcNo As Integer
        Dim QcDt As String
        Dim PONO As String
        Dim PurNo As String
        Dim Vendor As String
        ''' <summary>
        ''' A String here though other structures keep vendor ids as numbers; PONO and PurNo are
        ''' Strings as well, so matching them against numeric ids needs a conversion.
        ''' </summary>
        Dim VendorId As String
        Dim RecsNo As Integer
        Dim RecNo As Integer
        Dim Remarks As String
        Dim RecDt As String
        Dim DcDt As String
        Dim PoType As String
        Dim Tounit As Integer
        Dim Company As String
    End Structure

    ''' <summary>
    ''' RetsNo with RetNo and RecsNo with RecNo repeat the sNo-and-No pairing seen in TrimQcType,
    ''' all as Long here rather than Integer.
    ''' </summary>
    Public Structure TrimRetType
        Dim Ret As Boolean
        Dim RetsNo As Long
        Dim RetNo As Long
        Dim RetDt As String
        Dim PONO As Long
        Dim RecsNo As Long
        Dim RecNo As Long
        Dim VendorId As Long
        Dim Vendor As String
        Dim Purpose As String
        Dim CompanyID As Long
        Dim Company As String
        Dim PoType As String
        Dim PurNo As String
        Dim RecDt As String

    End Structure
    Public Structure UOMCode
        Dim UOMCode As String
        Dim UOMId As Integer
        Dim UOMDesc As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Base_UOMID and Target_UOMId name the two units by id, BaseUOM and TargetUOM by code, and
    ''' ToConvertOpr with ToConvertValue hold the operator text and factor as stored; the structure
    ''' applies neither.
    ''' </summary>
    Public Structure UOMConvType
        Dim UOMConverterId As Integer
        Dim Base_UOMID As Integer
        Dim Target_UOMId As Integer
        Dim BaseUOM As String
        Dim TargetUOM As String
        Dim ToConvertOpr As String
        Dim ToConvertValue As Double
        Dim Ret As Boolean


    End Structure


    ''' <summary>
    ''' Same three data fields as UOMCode in another order; the two are distinct types, so one
    ''' cannot be assigned to the other without copying each field.
    ''' </summary>
    Public Structure UOMType
        Dim UOMId As Integer
        Dim UOMCode As String
        Dim UOMDesc As String
        Dim Ret As Boolean
    End Structure
    Public Structure UnitType
        Dim Unit As String
        Dim Ret As Boolean
    End Structure
    ''' <summary>
    ''' The only structure here without a Ret field. PatDept and SampleDept are Booleans, whereas
    ''' UsersType stores them as Strings, so under Option Strict Off a String like "Y" assigned here
    ''' throws InvalidCastException while "True" or "1" converts.
    ''' </summary>
    Public Structure UserType
        Dim intUserId As Long
        Dim strUserName As String
        Dim strUserCode As String
        Dim strBuyerIds As String
        Dim Dept As String
        Dim PatDept As Boolean
        Dim SampleDept As Boolean
        Dim blnBuyerlog As Boolean
        Dim blnAdvOpts As Boolean
        Dim EMAIL As String
    End Structure
    ''' <summary>
    ''' DeptId and DesgId are numeric ids beside the text Dept and Designation; LCRequstActive is a
    ''' String and LCRequstMailId an Integer.
    ''' </summary>
    Public Structure UsersType
        Dim Ret As Boolean
        Dim userid As Integer
        Dim UserCode As String
        Dim UserName As String
        Dim Dept As String
        Dim PatDept As String
        Dim PatDeptId As String
        Dim SampleDept As String
        Dim SampDeptId As String
        Dim Designation As String
        Dim MailId As String
        Dim Sup1 As String
        Dim Sup2 As String
        Dim Mailpassword As String
        Dim DeptId As Integer
        Dim DesgId As Integer
        Dim LCRequstActive As String
        Dim LCRequstMailId As Integer

    End Structure
    ''' <summary>
    ''' WONO is a String; BuyerID, Ipono and Orderid are Integer, while UnitId, CompanyId and
    ''' DeliverId are Long, and DelTId is Int32, the same type as Integer. SuppCostNo is a String
    ''' here but an Integer in SupplierCostNo.
    ''' </summary>
    Public Structure WOTYPE

        Dim Ret As Boolean

        Dim WONO As String
        Dim WODate As String
        Dim Unit As String
        Dim UnitId As Long
        Dim DelDt As String
        Dim Buyer As String
        Dim BuyerID As Integer

        Dim Ipono As Integer
        Dim Orderid As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Article As String
        Dim Garment As String
        Dim Season As String
        Dim Qty As Double
        Dim Started As String
        Dim Company As String
        Dim CompanyId As Long
        Dim DeliverFrom As String
        Dim DeliverId As Long
        Dim Type As String
        Dim GrColor As String
        Dim DelTId As Int32
        Dim DelT As String
        Dim delType As String
        Dim SuppCostNo As String
        Dim ConfirmCost As Double
        Dim LCMade As String
        Dim GShCode As String

    End Structure
    ''' <summary>
    ''' OpStock and StockQTy are separate Doubles; Width is a String with WidthUnit beside it, so
    ''' widths compare as text, where "12" sorts before "9".
    ''' </summary>
    Public Structure YarnDetailsType
        Dim Ret As Boolean
        Dim YarnId As Long
        Dim Yarnname As String
        Dim ItemType As String
        Dim TypeId As Long
        Dim ContentId As Long
        Dim Content As String
        Dim Counts As String
        Dim Reference As String
        Dim Pattern As String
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


    Public Structure YarnItemType
        Dim ItemCode As String
        ''' <summary>
        ''' Integer here but Long in YarnDetailsType, so copying a YarnDetailsType id above
        ''' 2,147,483,647 into this field overflows.
        ''' </summary>
        Dim YarnId As Integer
        Dim YarnType As String
        Dim YarnTypeID As Integer
        Dim Content As String
        Dim ContentId As Integer
        Dim CntCns As String
        Dim CountId As Integer
        Dim Color As String
        Dim YarnName As String
        Dim Width As String
        Dim YarnRef As String
        Dim YarnRate As Double
        Dim Ret As Boolean
    End Structure
    '---class descriptions for modules in Store----25/10/06
    Public Structure Yarn_Type
        Dim Ret As Boolean
        Dim Content As String
        Dim ContentId As Integer
        ''' <summary>
        ''' UOMId here is Integer while UOM_ID below is Long; both exist side by side, and the
        ''' structure does not keep them equal.
        ''' </summary>
        Dim UOMId As Integer
        Dim UOMCode As String
        Dim UOMDesc As String
        Dim YARN_COUNT_ID As Long
        Dim YARN_COUNT_DESCRIPTION As String
        Dim YARN_TYPE_ID As Long
        Dim YARN_TYPE As String
        Dim YARN_ID As Long
        Dim YARN_CODE As String
        Dim COMPOSITION_ID As Long
        Dim STOCK_QTY As Double
        Dim UOM_ID As Long
        Dim SOURCE As String
        Dim RATE As Double
        Dim REORDERQTY As Double

    End Structure

    ''' <summary>
    ''' CreatedDate and ModifiedDate are Strings, so ordering or comparing them compares text, not
    ''' dates. CreatedBy and ModifiedBy are Long ids.
    ''' Shared by SalesCountryMasterHelp and SalesCountryHelp, so both fill the same fields from the
    ''' chosen row.
    ''' </summary>
    Public Structure structSalesCountries
        Dim Ret As Boolean
        Dim CountryId As Long
        Dim CountryName As String
        ''' <summary>
        ''' Active is a String rather than a Boolean, so any test on it is a text comparison.
        ''' </summary>
        Dim Active As String
        Dim CompanyId As Long
        Dim CreatedBy As Long
        Dim CreatedDate As String
        Dim ModifiedBy As Long
        Dim ModifiedDate As String
    End Structure
End Class
