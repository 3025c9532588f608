Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MarshalByRefObject)),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WovenServiceSoap", [Namespace]:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService")>  _
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each field below holds the SendOrPostCallback for one service operation. It pairs with
        ''' the public event of the same name without "Operation", declared further down in the same
        ''' order. A field and its event should be added, renamed or removed together so the two
        ''' lists keep matching. All fields are Private, so only members of this Partial class can
        ''' assign them. None is given a value where it is declared, so each starts as Nothing.
        ''' </summary>
        Private LCRequestOrderPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BLCTransferSaveCompleted. Visual Basic ignores case in names, so the capital
        ''' B here and the small b of bLCMasterSaveOperationCompleted further down mean nothing to
        ''' the compiler; the two fields stay apart only because the words after the B differ.
        ''' </summary>
        Private BLCTransferSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCEntrySaveCompleted; the retrieve entry for the same LCEntry stem sits
        ''' directly below with its own callback.
        ''' </summary>
        Private LCEntrySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCEntryRetriveCompleted; the event keeps the same Retrive spelling, so a
        ''' rename has to change the field, the event and the handler type alike.
        ''' </summary>
        Private LCEntryRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCAmendmentSaveCompleted. The stem here is LCAmendment while the next field
        ''' uses LCAmend, so the two are not a save and retrieve pair by exact name.
        ''' </summary>
        Private LCAmendmentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCAmendRetriveCompleted; a search for LCAmendment will not find this field,
        ''' since its stem is the shorter LCAmend.
        ''' </summary>
        Private LCAmendRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CommercialInvoiceSaveCompleted; the retrieve entry below spells its stem
        ''' Comecial, so a text search on one spelling misses the other.
        ''' </summary>
        Private CommercialInvoiceSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ComecialInvoiceRetriveCompleted. Field, event and handler type all carry this
        ''' spelling, and changing only one of them breaks the name match with the others.
        ''' </summary>
        Private ComecialInvoiceRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetriveAgainstLCNOCompleted. All these fields share one delegate type, so
        ''' putting one operation's callback in another's field compiles without complaint; only the
        ''' names guard the pairing.
        ''' </summary>
        Private RetriveAgainstLCNOOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CommercialHeaderPrintCompleted and is kept apart from the detail print field
        ''' below, so each print entry has its own callback and event.
        ''' </summary>
        Private CommercialHeaderPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CommercialDetailPrintCompleted, the detail half of the Commercial header and
        ''' detail print pair.
        ''' </summary>
        Private CommercialDetailPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BLCNoRetriveCompleted, a separate entry from BPINoRetrive a few fields down
        ''' despite the similar NoRetrive ending.
        ''' </summary>
        Private BLCNoRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProformaSaveCompleted; the Proforma header and detail print entries that
        ''' follow each have their own field.
        ''' </summary>
        Private ProformaSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BPINoRetriveCompleted; the name ends in Retrive, matching the event exactly.
        ''' </summary>
        Private BPINoRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProformaHeaderPrintCompleted, mirroring the Commercial header and detail
        ''' split above with one field per print entry.
        ''' </summary>
        Private ProformaHeaderPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProformaDetailPrintCompleted, the detail half of the Proforma print pair.
        ''' </summary>
        Private ProformaDetailPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PITermsPrintCompleted; it is a print entry of its own, not part of the two
        ''' Proforma print fields above.
        ''' </summary>
        Private PITermsPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InspectionSaveCompleted; each Inspection entry from here to
        ''' InspectionCertificateStyleNoPrint holds its own callback.
        ''' </summary>
        Private InspectionSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InspectionCreationRetriveCompleted.
        ''' </summary>
        Private InspectionCreationRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InspectionCertificatePrintCompleted; the OrderNo and StyleNo variants below
        ''' are separate entries with separate events, not alternatives of this one.
        ''' </summary>
        Private InspectionCertificatePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InspectionCertificateOrderNoPrintCompleted.
        ''' </summary>
        Private InspectionCertificateOrderNoPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InspectionCertificateStyleNoPrintCompleted, the last of the three certificate
        ''' print fields.
        ''' </summary>
        Private InspectionCertificateStyleNoPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FactoryRetCompleted.
        ''' </summary>
        Private FactoryRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FactoryPasswordUpdateCompleted, a separate entry from UserPasswordUpdate
        ''' further down the list.
        ''' </summary>
        Private FactoryPasswordUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetriveAllSampleImageCompleted; RetriveAllImage below shares the prefix but
        ''' is a different entry.
        ''' </summary>
        Private RetriveAllSampleImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetriveAllImageCompleted.
        ''' </summary>
        Private RetriveAllImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SampleImageSaveCompleted; ImageSave, ImageIdSave and FabricImageSave further
        ''' down are distinct entries with their own fields.
        ''' </summary>
        Private SampleImageSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderSheetReteriveForPrintCompleted; the Reterive spelling is part of the
        ''' name and recurs in FactoryOrderSheetReteriveForPrint.
        ''' </summary>
        Private OrderSheetReteriveForPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveHistoryCompleted; SaveDeleteHistory further down is a distinct entry with
        ''' its own callback.
        ''' </summary>
        Private SaveHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bLCMasterSaveCompleted. Because Visual Basic names ignore case, a new field
        ''' named BLCMasterSaveOperationCompleted would clash with this one rather than sit beside
        ''' it.
        ''' </summary>
        Private bLCMasterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCMasterDeleteCompleted; the LCMaster save above and LCMasterRetrive below
        ''' are not adjacent to it, so a search on the stem is the way to find all three.
        ''' </summary>
        Private LCMasterDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PostShipmentSaveCompleted; the PostShipment retrieve entry is the next field.
        ''' </summary>
        Private PostShipmentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PostShipmentRetriveCompleted.
        ''' </summary>
        Private PostShipmentRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCMasterRetriveCompleted, the third LCMaster entry after bLCMasterSave and
        ''' LCMasterDelete.
        ''' </summary>
        Private LCMasterRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetrieveProcessNameCompleted. This name spells Retrieve in full, unlike the
        ''' Retrive names around it, so the event and handler type use Retrieve too.
        ''' </summary>
        Private RetrieveProcessNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BasicTrimTemplate_HeaderAndDetail_SaveCompleted; the underscores belong to
        ''' the identifier and appear in the event and handler names as well.
        ''' </summary>
        Private BasicTrimTemplate_HeaderAndDetail_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ColorSizeRetSumCompleted; ColorSizeRet further down is a different entry, so
        ''' removing one must leave the other in place.
        ''' </summary>
        Private ColorSizeRetSumOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with Trims_HeaderAndDetail_SaveCompleted. It, HeaderAndDetail_Save and
        ''' BasicTrimTemplate_HeaderAndDetail_Save are three separate entries that share a suffix.
        ''' </summary>
        Private Trims_HeaderAndDetail_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with Common_Columns_UpdateCompleted; both underscores are part of the name.
        ''' </summary>
        Private Common_Columns_UpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with HeaderAndDetail_SaveCompleted, the one with no prefix among the three
        ''' HeaderAndDetail_Save names.
        ''' </summary>
        Private HeaderAndDetail_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MasterSaveCompleted; names that end in MasterSave or MstSave elsewhere in the
        ''' list are separate entries.
        ''' </summary>
        Private MasterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with Connection_InformationsCompleted.
        ''' </summary>
        Private Connection_InformationsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SupplierPISaveCompleted; SupplierPIPaymentSave below is a separate entry.
        ''' </summary>
        Private SupplierPISaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SupplierPIPaymentSaveCompleted.
        ''' </summary>
        Private SupplierPIPaymentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ForwarderBillEntrySaveCompleted, one half of the ForwarderBill entry and
        ''' payment pair.
        ''' </summary>
        Private ForwarderBillEntrySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ForwarderBillPaymentSaveCompleted.
        ''' </summary>
        Private ForwarderBillPaymentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GenDcdrRetCompleted.
        ''' </summary>
        Private GenDcdrRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kTDSHEADSaveCompleted; the mixed case is kept as it stands in the event and
        ''' handler names.
        ''' </summary>
        Private kTDSHEADSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KCritPathPhotoRetrieveCompleted; PhotoRetrive, KCostPhotoRetrieve and
        ''' KSamplePhotoRetrieve are other photo entries with their own fields.
        ''' </summary>
        Private KCritPathPhotoRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BSamplePictureSaveCompleted; BSampleImage further on is a different entry.
        ''' </summary>
        Private BSamplePictureSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ImageRetriveCompleted; VImageRetrive and SwatchImageRetrive are separate
        ''' entries.
        ''' </summary>
        Private ImageRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ImageSaveCompleted.
        ''' </summary>
        Private ImageSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ImageIdSaveCompleted, distinct from ImageSave just above.
        ''' </summary>
        Private ImageIdSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SelectGblBudgetDtlCompleted; the header counterpart is SelectGblBudgetHdr two
        ''' fields down.
        ''' </summary>
        Private SelectGblBudgetDtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveGlobalBudgetCompleted; this name spells Global in full while both
        ''' neighbours use Gbl, so a search on Gbl misses it.
        ''' </summary>
        Private SaveGlobalBudgetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SelectGblBudgetHdrCompleted.
        ''' </summary>
        Private SelectGblBudgetHdrOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CheckRecordInYearCompleted.
        ''' </summary>
        Private CheckRecordInYearOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rUOMSaveCompleted; the rUOM and rCat save and delete fields from here to
        ''' rUOMConvDelete are interleaved rather than grouped by stem.
        ''' </summary>
        Private rUOMSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCatSaveCompleted.
        ''' </summary>
        Private rCatSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rUOMDeleteCompleted.
        ''' </summary>
        Private rUOMDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCatDeleteCompleted.
        ''' </summary>
        Private rCatDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rUOMConvSaveCompleted, separate from rUOMSave despite the shared rUOM prefix.
        ''' </summary>
        Private rUOMConvSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rUOMConvDeleteCompleted.
        ''' </summary>
        Private rUOMConvDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ChartMsgInsertCompleted.
        ''' </summary>
        Private ChartMsgInsertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KAlertMessageSendCompleted.
        ''' </summary>
        Private KAlertMessageSendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bSizeSaveCompleted.
        ''' </summary>
        Private bSizeSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BSupplierCostingSaveCompleted; the two SupplierCost entries below have no B
        ''' prefix and use Cost rather than Costing.
        ''' </summary>
        Private BSupplierCostingSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SupplierCostPrintRetCompleted.
        ''' </summary>
        Private SupplierCostPrintRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SupplierCostNoRetrieveCompleted, spelled with Retrieve in full.
        ''' </summary>
        Private SupplierCostNoRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PhotoRetriveCompleted; CostingPhotoRetrive and SamplingPhotoRetrive share the
        ''' suffix but are separate entries.
        ''' </summary>
        Private PhotoRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessDescRetrieveCompleted.
        ''' </summary>
        Private ProcessDescRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bColorSaveCompleted; the delete entry for the same stem follows.
        ''' </summary>
        Private bColorSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bColorDeleteCompleted.
        ''' </summary>
        Private bColorDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepColorMstCompleted. It stands apart from the other Rep…Mst fields that
        ''' begin at RepCompanyMst, and its event sits in the matching place in the event list.
        ''' </summary>
        Private RepColorMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PreCostingSummaryRetCompleted; FactoryCostingSummaryRet below is its own
        ''' field.
        ''' </summary>
        Private PreCostingSummaryRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FactoryCostingSummaryRetCompleted.
        ''' </summary>
        Private FactoryCostingSummaryRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PreCostingRetCompleted.
        ''' </summary>
        Private PreCostingRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PreCostAmendCompleted; the stem here is PreCost, against PreCosting in the
        ''' entries around it.
        ''' </summary>
        Private PreCostAmendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FactoryCostAmendCompleted.
        ''' </summary>
        Private FactoryCostAmendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bPreCostingSaveCompleted.
        ''' </summary>
        Private bPreCostingSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bFactoryPreCostingSaveCompleted, separate from bPreCostingSave above.
        ''' </summary>
        Private bFactoryPreCostingSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SampleTranRetrieveCompleted. SampleTranRet further down is another entry, and
        ''' since both fields have the same type they could be swapped without a compile error.
        ''' </summary>
        Private SampleTranRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SampleCutSlipTranRetrieveCompleted.
        ''' </summary>
        Private SampleCutSlipTranRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SampleDispatchTranRetrieveCompleted.
        ''' </summary>
        Private SampleDispatchTranRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PreCostingPrintingCompleted.
        ''' </summary>
        Private PreCostingPrintingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FactoryCostPrintingCompleted; TorsatraFactoryCostPrinting below is a separate
        ''' entry with a longer name.
        ''' </summary>
        Private FactoryCostPrintingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TorsatraFactoryCostPrintingCompleted.
        ''' </summary>
        Private TorsatraFactoryCostPrintingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with VImageRetriveCompleted; the leading V is what keeps it apart from
        ''' ImageRetrive.
        ''' </summary>
        Private VImageRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderSheetPrintingCompleted; OrderSheet and OrderSheetCntry further on are
        ''' other entries.
        ''' </summary>
        Private OrderSheetPrintingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ImagePrintCompleted.
        ''' </summary>
        Private ImagePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SampleCrystalPrintCompleted.
        ''' </summary>
        Private SampleCrystalPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BSampleImageCompleted.
        ''' </summary>
        Private BSampleImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BookedOrderPrintCompleted, not to be mixed up with BookedOrder further down.
        ''' </summary>
        Private BookedOrderPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FillDatasetFromProcedureForTAStatusLoginCompleted; FillDatasetFromProcedure
        ''' is a shorter, separate name, so a prefix search on it also turns up this field.
        ''' </summary>
        Private FillDatasetFromProcedureForTAStatusLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with vGetTATemplatePrintCompleted.
        ''' </summary>
        Private vGetTATemplatePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricReqPrintingCompleted; FabricRequest and FabricRequestIPO are separate
        ''' entries.
        ''' </summary>
        Private FabricReqPrintingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimReqPrintingCompleted.
        ''' </summary>
        Private TrimReqPrintingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderPrintCompleted.
        ''' </summary>
        Private WorkOrderPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FactoryOrderSheetReteriveForPrintCompleted, which keeps the Reterive spelling
        ''' of OrderSheetReteriveForPrint.
        ''' </summary>
        Private FactoryOrderSheetReteriveForPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BSpecialTermSaveCompleted.
        ''' </summary>
        Private BSpecialTermSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCRequestSaveCompleted; the LCRequest fields from here to LCRequestPrint are
        ''' distinct from LCRequestOrderPrint at the top of the list.
        ''' </summary>
        Private LCRequestSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCRequestRetriveCompleted.
        ''' </summary>
        Private LCRequestRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with Logistics_LCRequestRetriveCompleted; the Logistics_ prefix makes it a
        ''' separate name from LCRequestRetrive above.
        ''' </summary>
        Private Logistics_LCRequestRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LCRequestPrintCompleted.
        ''' </summary>
        Private LCRequestPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with VTimeAndStudySaveCompleted.
        ''' </summary>
        Private VTimeAndStudySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TimeStudyRet_RptCompleted; TimeStudyRet just below is a separate entry.
        ''' </summary>
        Private TimeStudyRet_RptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TimeStudyRetCompleted.
        ''' </summary>
        Private TimeStudyRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MoveMachinesCompleted.
        ''' </summary>
        Private MoveMachinesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with HourChatRetCompleted.
        ''' </summary>
        Private HourChatRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OptrDtlRetCompleted.
        ''' </summary>
        Private OptrDtlRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GarmentCostRetCompleted.
        ''' </summary>
        Private GarmentCostRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BalanceCutQtyRetCompleted.
        ''' </summary>
        Private BalanceCutQtyRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with HourwiseComProdRetCompleted; HourwiseProdRet below differs only by the Com.
        ''' </summary>
        Private HourwiseComProdRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with HourwiseProdRetCompleted.
        ''' </summary>
        Private HourwiseProdRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MachineTypeSaveCompleted.
        ''' </summary>
        Private MachineTypeSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OperationSaveCompleted. The word Operation appears twice in this field name;
        ''' only the one before Completed is the suffix, so the event keeps the leading Operation.
        ''' </summary>
        Private OperationSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with EmployeeMasterSaveCompleted.
        ''' </summary>
        Private EmployeeMasterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with StartEffSaveCompleted.
        ''' </summary>
        Private StartEffSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FlatDescMasterSaveCompleted.
        ''' </summary>
        Private FlatDescMasterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PartMasterSaveCompleted.
        ''' </summary>
        Private PartMasterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MachineServiceSaveCompleted.
        ''' </summary>
        Private MachineServiceSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ServiceDtlRetCompleted.
        ''' </summary>
        Private ServiceDtlRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ServiceReqSaveCompleted.
        ''' </summary>
        Private ServiceReqSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MachineMasterSaveCompleted.
        ''' </summary>
        Private MachineMasterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ThreadSaveCompleted.
        ''' </summary>
        Private ThreadSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetConfigurationCompleted; SetConfiguration follows as a separate entry.
        ''' </summary>
        Private GetConfigurationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SetConfigurationCompleted.
        ''' </summary>
        Private SetConfigurationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UnitwiseStatusRetCompleted; UnitStatusRet a few fields down is a different
        ''' name.
        ''' </summary>
        Private UnitwiseStatusRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MachineDtlRetCompleted.
        ''' </summary>
        Private MachineDtlRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LineStatusRetCompleted.
        ''' </summary>
        Private LineStatusRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OptrPerformRetCompleted.
        ''' </summary>
        Private OptrPerformRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UnitStatusRetCompleted.
        ''' </summary>
        Private UnitStatusRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimGreyFillOrderDtlCompleted; GreyFillOrderDtl further down is separate.
        ''' </summary>
        Private TrimGreyFillOrderDtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessUpdateCloseCompleted; UpdateClose further down is separate.
        ''' </summary>
        Private ProcessUpdateCloseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KTrimProcRetCompleted; KTrimProcCombRet below is a separate entry.
        ''' </summary>
        Private KTrimProcRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KTrimProcCombRetCompleted.
        ''' </summary>
        Private KTrimProcCombRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KTrimGreyPurSaveCompleted; kGreyPurSave further down is a separate entry.
        ''' </summary>
        Private KTrimGreyPurSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OCRPrintCompleted.
        ''' </summary>
        Private OCRPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SH_BuyerOrdAmendCompleted.
        ''' </summary>
        Private SH_BuyerOrdAmendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kShipmentSaveCompleted; KShipEdit below uses a capital K and the shorter stem
        ''' Ship.
        ''' </summary>
        Private kShipmentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KShipEditCompleted.
        ''' </summary>
        Private KShipEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kJobSaveCompleted; JobSave and JobCompSave further down are separate entries.
        ''' </summary>
        Private kJobSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kSampleSizeSaveCompleted, distinct from kSampleSave further down.
        ''' </summary>
        Private kSampleSizeSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetProdDetCompleted.
        ''' </summary>
        Private GetProdDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetProdLOTCompleted.
        ''' </summary>
        Private GetProdLOTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetCMTCompleted.
        ''' </summary>
        Private GetCMTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetPostCostCompleted.
        ''' </summary>
        Private GetPostCostOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LOTSaveCompleted.
        ''' </summary>
        Private LOTSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RETLOTCompleted.
        ''' </summary>
        Private RETLOTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FileWriteCompleted; WriteFile further down is a separate entry with the words
        ''' reversed.
        ''' </summary>
        Private FileWriteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FileReadCompleted; ReadFile further down is likewise separate.
        ''' </summary>
        Private FileReadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MachDCOutSaveCompleted; ProcDCOutSave and ProdDCOutSave are other entries.
        ''' </summary>
        Private MachDCOutSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MachDCINSaveCompleted.
        ''' </summary>
        Private MachDCINSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcBillPassNewCompleted.
        ''' </summary>
        Private ProcBillPassNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GarmentBillPassNewCompleted.
        ''' </summary>
        Private GarmentBillPassNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kProcBILLSaveCompleted.
        ''' </summary>
        Private kProcBILLSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with VGarmentBILLSaveCompleted.
        ''' </summary>
        Private VGarmentBILLSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcBillPassEditCompleted.
        ''' </summary>
        Private ProcBillPassEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GarmentBillPassEditCompleted.
        ''' </summary>
        Private GarmentBillPassEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kJFabRecSaveCompleted; kFabRecSave further down lacks the J and is separate.
        ''' </summary>
        Private kJFabRecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kJTrimRecSaveCompleted; kTrimRecSave further down is separate.
        ''' </summary>
        Private kJTrimRecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TestMethodCompleted; TestSave and Testing are other entries.
        ''' </summary>
        Private TestMethodOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GeneralDcEntrySaveCompleted.
        ''' </summary>
        Private GeneralDcEntrySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DailyProdSaveCompleted; NewDailyProdSave further down is separate.
        ''' </summary>
        Private DailyProdSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DailyProdDelCompleted; NewDailyProdDel is separate.
        ''' </summary>
        Private DailyProdDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProdProcessSummaryCompleted.
        ''' </summary>
        Private ProdProcessSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kBomRecNewCompleted.
        ''' </summary>
        Private kBomRecNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kBomRecEditCompleted.
        ''' </summary>
        Private kBomRecEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kBomISsNewCompleted. Because Visual Basic ignores case, a new field named
        ''' kBomIssNewOperationCompleted would clash with this one.
        ''' </summary>
        Private kBomISsNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kBomIssEditCompleted.
        ''' </summary>
        Private kBomIssEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BOMIssueRetSaveCompleted.
        ''' </summary>
        Private BOMIssueRetSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KBomRecDelCompleted.
        ''' </summary>
        Private KBomRecDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KBomIssDelCompleted.
        ''' </summary>
        Private KBomIssDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BOMTransactionDeleteCompleted.
        ''' </summary>
        Private BOMTransactionDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BomPrintCompleted.
        ''' </summary>
        Private BomPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with sGetUserRightsCompleted.
        ''' </summary>
        Private sGetUserRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with sSaveUserRightsCompleted.
        ''' </summary>
        Private sSaveUserRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveTrackAssignmentCompleted.
        ''' </summary>
        Private SaveTrackAssignmentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetTaskAssignMentCompleted; the capital M is only case and would not set it
        ''' apart from a spelling with a small m.
        ''' </summary>
        Private GetTaskAssignMentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SheduleTACompleted.
        ''' </summary>
        Private SheduleTAOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EcecuteProcedure and ExecuteProcedure below are two separate entries, each with its own
        ''' Completed event. Keep both; merging them would leave one event without a matching
        ''' callback.
        ''' </summary>
        Private EcecuteProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Renaming the EcecuteProcedure field above to this spelling would declare this name
        ''' twice, which does not compile.
        ''' </summary>
        Private ExecuteProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveDeleteHistoryCompleted.
        ''' </summary>
        Private SaveDeleteHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EcecuteQuery here and ExecuteQuery further down are likewise separate entries with
        ''' separate events.
        ''' </summary>
        Private EcecuteQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FillDatasetFromQueryCompleted; ReturnDatasetFromQuery further down is
        ''' separate.
        ''' </summary>
        Private FillDatasetFromQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ReturnDatasetFromProcedureCompleted.
        ''' </summary>
        Private ReturnDatasetFromProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FillDatasetFromProcedureCompleted.
        ''' </summary>
        Private FillDatasetFromProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricGeneralIssueHdrInsertCompleted.
        ''' </summary>
        Private FabricGeneralIssueHdrInsertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricGeneralIssueDeleteCompleted.
        ''' </summary>
        Private FabricGeneralIssueDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricGeneralIssueRetriveCompleted.
        ''' </summary>
        Private FabricGeneralIssueRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimGreyIssNewCompleted; the save entry below spells Issue in full, the edit
        ''' entry after it does not.
        ''' </summary>
        Private TrimGreyIssNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimGreyIssueSaveCompleted.
        ''' </summary>
        Private TrimGreyIssueSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimGreyIssEditCompleted.
        ''' </summary>
        Private TrimGreyIssEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with VehMOvSaveCompleted.
        ''' </summary>
        Private VehMOvSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PayHolidaySaveCompleted.
        ''' </summary>
        Private PayHolidaySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PayHolidayDeleteCompleted.
        ''' </summary>
        Private PayHolidayDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRegSaveCompleted.
        ''' </summary>
        Private TrimRegSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRegIssueDeleteCompleted.
        ''' </summary>
        Private TrimRegIssueDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRegIssueRetNewCompleted.
        ''' </summary>
        Private TrimRegIssueRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderHdrRetCompleted; it sits among the TrimReg fields, and the other
        ''' WorkOrder fields are further down.
        ''' </summary>
        Private WorkOrderHdrRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRegIssuesRetCompleted; Issues is plural here but singular in the two
        ''' TrimRegIssue names above.
        ''' </summary>
        Private TrimRegIssuesRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TestSaveCompleted.
        ''' </summary>
        Private TestSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PurPlanSaveCompleted.
        ''' </summary>
        Private PurPlanSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PurPlanDeleteCompleted.
        ''' </summary>
        Private PurPlanDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PurPlanFabRetriveCompleted.
        ''' </summary>
        Private PurPlanFabRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PurPlanTrimRetriveCompleted.
        ''' </summary>
        Private PurPlanTrimRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PurPlanFabRptRetriveCompleted.
        ''' </summary>
        Private PurPlanFabRptRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PurPlanTrimRptRetriveCompleted.
        ''' </summary>
        Private PurPlanTrimRptRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UserPasswordUpdateCompleted.
        ''' </summary>
        Private UserPasswordUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PostAcutalPoPlacedCompleted; the spelling is part of the name.
        ''' </summary>
        Private PostAcutalPoPlacedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PoTaxDetRetCompleted.
        ''' </summary>
        Private PoTaxDetRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderSheetCompleted; OrderSheetCntry just below is separate.
        ''' </summary>
        Private OrderSheetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderSheetCntryCompleted.
        ''' </summary>
        Private OrderSheetCntryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetAllTaxDetCompleted.
        ''' </summary>
        Private GetAllTaxDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PoTaxFabricRetCompleted.
        ''' </summary>
        Private PoTaxFabricRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PoTaxProcessRetCompleted.
        ''' </summary>
        Private PoTaxProcessRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RegenerateOrderCompleted.
        ''' </summary>
        Private RegenerateOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RegenerateBOMCompleted.
        ''' </summary>
        Private RegenerateBOMOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderSlnoInsertCompleted.
        ''' </summary>
        Private OrderSlnoInsertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderTranferCompleted; the Tranfer spelling is part of the name.
        ''' </summary>
        Private OrderTranferOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ColorTranferCompleted.
        ''' </summary>
        Private ColorTranferOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepCompanyMstCompleted; the Rep…Mst run from here to RepBuyerLogMst_Multi
        ''' does not include RepColorMst, which sits higher up.
        ''' </summary>
        Private RepCompanyMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepBuyerMstCompleted; RepBuyerLogMst and RepBuyerLogMst_Multi are separate.
        ''' </summary>
        Private RepBuyerMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepGenMstCompleted.
        ''' </summary>
        Private RepGenMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepGarmentMstCompleted.
        ''' </summary>
        Private RepGarmentMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepSeasonMstCompleted.
        ''' </summary>
        Private RepSeasonMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepCommonMstCompleted.
        ''' </summary>
        Private RepCommonMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepComponentMstCompleted.
        ''' </summary>
        Private RepComponentMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepContentMstCompleted.
        ''' </summary>
        Private RepContentMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepTrackMstCompleted.
        ''' </summary>
        Private RepTrackMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepCountMstCompleted; RepCountryMst below is a different name.
        ''' </summary>
        Private RepCountMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepCountryMstCompleted.
        ''' </summary>
        Private RepCountryMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepFabricMstCompleted.
        ''' </summary>
        Private RepFabricMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepTrimMstCompleted.
        ''' </summary>
        Private RepTrimMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepTaxMstCompleted.
        ''' </summary>
        Private RepTaxMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepBuyerLogMstCompleted; the _Multi variant below is its own entry.
        ''' </summary>
        Private RepBuyerLogMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepBuyerLogMst_MultiCompleted.
        ''' </summary>
        Private RepBuyerLogMst_MultiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GrFabricCompleted.
        ''' </summary>
        Private GrFabricOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GrTrimsCompleted.
        ''' </summary>
        Private GrTrimsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PrintDcInCompleted.
        ''' </summary>
        Private PrintDcInOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PrintDcOUtCompleted; the capital U is only case.
        ''' </summary>
        Private PrintDcOUtOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricPurchasePrintCompleted.
        ''' </summary>
        Private FabricPurchasePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurchasePrintCompleted.
        ''' </summary>
        Private TrimPurchasePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveTrimOtherIssuesCompleted.
        ''' </summary>
        Private SaveTrimOtherIssuesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteTrimIssueCompleted.
        ''' </summary>
        Private DeleteTrimIssueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetTrimIssueCompleted.
        ''' </summary>
        Private RetTrimIssueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveParametersCompleted; SaveParameterDtl further down is separate.
        ''' </summary>
        Private SaveParametersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetParametersCompleted; RetParameterDtl is separate.
        ''' </summary>
        Private RetParametersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetTrimGeneralIssueCompleted; the save entry below uses the plural Issues.
        ''' </summary>
        Private RetTrimGeneralIssueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveTrimGeneralIssuesCompleted.
        ''' </summary>
        Private SaveTrimGeneralIssuesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabRecPrintCompleted; FabGenRecPrint further down is separate.
        ''' </summary>
        Private FabRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOFabGenRecPrintCompleted; the MultiPO print fields from here to
        ''' MultiPOTrimRecPrint each have their own event.
        ''' </summary>
        Private MultiPOFabGenRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOFabGenQcPrintCompleted.
        ''' </summary>
        Private MultiPOFabGenQcPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOFabGenQcPrintTakkaCompleted.
        ''' </summary>
        Private MultiPOFabGenQcPrintTakkaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOFabRegQcPrintTakkaCompleted.
        ''' </summary>
        Private MultiPOFabRegQcPrintTakkaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOFabRecPrintCompleted.
        ''' </summary>
        Private MultiPOFabRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOFabRetPrintCompleted.
        ''' </summary>
        Private MultiPOFabRetPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOTRimRetPrintCompleted; the capital R in TRim is only case.
        ''' </summary>
        Private MultiPOTRimRetPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOFabGenReturnPrintCompleted.
        ''' </summary>
        Private MultiPOFabGenReturnPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOTrimGenReturnPrintCompleted.
        ''' </summary>
        Private MultiPOTrimGenReturnPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiQCFabRecPrintCompleted.
        ''' </summary>
        Private MultiQCFabRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiQCTrimRecPrintCompleted.
        ''' </summary>
        Private MultiQCTrimRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiPOTrimRecPrintCompleted.
        ''' </summary>
        Private MultiPOTrimRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabQcPrintCompleted; FabGenQcPrint further down is separate.
        ''' </summary>
        Private FabQcPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GreyFabIssuePrintCompleted.
        ''' </summary>
        Private GreyFabIssuePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimProcessIssuePrintCompleted.
        ''' </summary>
        Private TrimProcessIssuePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabIssuePrintCompleted.
        ''' </summary>
        Private FabIssuePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabRetPrintCompleted.
        ''' </summary>
        Private FabRetPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRecPrintCompleted.
        ''' </summary>
        Private TrimRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimQcPrintCompleted.
        ''' </summary>
        Private TrimQcPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRetPrintCompleted.
        ''' </summary>
        Private TrimRetPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimIssPrintCompleted.
        ''' </summary>
        Private TrimIssPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepCustomCompleted.
        ''' </summary>
        Private RepCustomOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RepCustomSaveCompleted.
        ''' </summary>
        Private RepCustomSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricRequestIPOCompleted; FabricRequest further down is separate.
        ''' </summary>
        Private FabricRequestIPOOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRequestIPOCompleted.
        ''' </summary>
        Private TrimRequestIPOOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with NewDailyProdSaveCompleted.
        ''' </summary>
        Private NewDailyProdSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DlyProdColorRetCompleted.
        ''' </summary>
        Private DlyProdColorRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DlyProdSizeRetCompleted.
        ''' </summary>
        Private DlyProdSizeRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with NewDailyProdDelCompleted.
        ''' </summary>
        Private NewDailyProdDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with VFabUnitRetSaveCompleted.
        ''' </summary>
        Private VFabUnitRetSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricReceiptSaveCompleted.
        ''' </summary>
        Private FabricReceiptSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricIssueSaveCompleted.
        ''' </summary>
        Private FabricIssueSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricImageSaveCompleted.
        ''' </summary>
        Private FabricImageSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with VTrimUnitRetSaveCompleted.
        ''' </summary>
        Private VTrimUnitRetSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kFabRetSaveCompleted.
        ''' </summary>
        Private kFabRetSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteReturnCompleted; TrimDeleteReturn further down is separate.
        ''' </summary>
        Private DeleteReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabIssueNewCompleted.
        ''' </summary>
        Private FabIssueNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GreyIssueNewCompleted.
        ''' </summary>
        Private GreyIssueNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kFabIssSaveCompleted.
        ''' </summary>
        Private kFabIssSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabIssEditCompleted.
        ''' </summary>
        Private FabIssEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GreyIssEditCompleted.
        ''' </summary>
        Private GreyIssEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteIssueCompleted.
        ''' </summary>
        Private DeleteIssueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GreyDeleteIssueCompleted.
        ''' </summary>
        Private GreyDeleteIssueOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with StockCheckCompleted.
        ''' </summary>
        Private StockCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with IPOQTYCompleted.
        ''' </summary>
        Private IPOQTYOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabGenIssuePrintCompleted.
        ''' </summary>
        Private FabGenIssuePrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BomRawMatCompleted.
        ''' </summary>
        Private BomRawMatOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BookedOrderCompleted, distinct from BookedOrderPrint higher up.
        ''' </summary>
        Private BookedOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderFinishedCompleted.
        ''' </summary>
        Private OrderFinishedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProdProcessRetCompleted.
        ''' </summary>
        Private ProdProcessRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DefaultDetailsCompleted; tDefaultDetail further down is separate.
        ''' </summary>
        Private DefaultDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ComponentRetCompleted.
        ''' </summary>
        Private ComponentRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DefaultSaveCompleted.
        ''' </summary>
        Private DefaultSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SelBuyerRetCompleted.
        ''' </summary>
        Private SelBuyerRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with sysRetCompleted.
        ''' </summary>
        Private sysRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ColorSizeRetCompleted.
        ''' </summary>
        Private ColorSizeRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bSpecOrderColorSizeRetCompleted.
        ''' </summary>
        Private bSpecOrderColorSizeRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tFabricSpecCompleted.
        ''' </summary>
        Private tFabricSpecOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tFabSpecDeleteCompleted; its stem is tFabSpec, not tFabricSpec.
        ''' </summary>
        Private tFabSpecDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tFabricSpecRetCompleted.
        ''' </summary>
        Private tFabricSpecRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tFabricSpecFabricIDsFromSampleCompleted.
        ''' </summary>
        Private tFabricSpecFabricIDsFromSampleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tYarnSpecCompleted.
        ''' </summary>
        Private tYarnSpecOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tYarnSpecDeleteCompleted.
        ''' </summary>
        Private tYarnSpecDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tYarnSpecRetCompleted.
        ''' </summary>
        Private tYarnSpecRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveRestoreCompleted.
        ''' </summary>
        Private SaveRestoreOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RestoreMeCompleted.
        ''' </summary>
        Private RestoreMeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ApprovedSaveCompleted.
        ''' </summary>
        Private ApprovedSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FooterSaveCompleted.
        ''' </summary>
        Private FooterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FooterRetCompleted.
        ''' </summary>
        Private FooterRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with JobSaveCompleted; kJobSave higher up is separate.
        ''' </summary>
        Private JobSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MDiarySaveCompleted.
        ''' </summary>
        Private MDiarySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabAppSaveCompleted.
        ''' </summary>
        Private FabAppSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetURLCompleted; GetURLOutSide below is separate.
        ''' </summary>
        Private GetURLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetURLOutSideCompleted.
        ''' </summary>
        Private GetURLOutSideOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabCLoseSaveCompleted.
        ''' </summary>
        Private FabCLoseSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with JobCompSaveCompleted.
        ''' </summary>
        Private JobCompSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kMemoSaveCompleted.
        ''' </summary>
        Private kMemoSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tDefaultDtlRetCompleted.
        ''' </summary>
        Private tDefaultDtlRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProdProcessSaveCompleted.
        ''' </summary>
        Private ProdProcessSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tDefaultDetailCompleted.
        ''' </summary>
        Private tDefaultDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tDefaultDeleteCompleted.
        ''' </summary>
        Private tDefaultDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DefaultRetCompleted.
        ''' </summary>
        Private DefaultRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TestingCompleted.
        ''' </summary>
        Private TestingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveParameterDtlCompleted.
        ''' </summary>
        Private SaveParameterDtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetParameterDtlCompleted.
        ''' </summary>
        Private RetParameterDtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LoginRetCompleted.
        ''' </summary>
        Private LoginRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabGenRecPrintCompleted.
        ''' </summary>
        Private FabGenRecPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiFabRetEditCompleted; MultiFabReturnEdit further down is a different
        ''' name.
        ''' </summary>
        Private MultiFabRetEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRecNewCompleted.
        ''' </summary>
        Private TrimRecNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kTrimRecSaveCompleted.
        ''' </summary>
        Private kTrimRecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRecEditCompleted.
        ''' </summary>
        Private TrimRecEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiTrimRecEditCompleted.
        ''' </summary>
        Private MultiTrimRecEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteReceiptCompleted.
        ''' </summary>
        Private DeleteReceiptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimQcNewCompleted.
        ''' </summary>
        Private TrimQcNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiTrimQcNewCompleted.
        ''' </summary>
        Private MultiTrimQcNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kTrimQcSaveCompleted.
        ''' </summary>
        Private kTrimQcSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimQcEditCompleted.
        ''' </summary>
        Private TrimQcEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiTrimQcEditCompleted.
        ''' </summary>
        Private MultiTrimQcEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteQcCompleted.
        ''' </summary>
        Private DeleteQcOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRetNewCompleted.
        ''' </summary>
        Private TrimRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiTrimRetNewCompleted.
        ''' </summary>
        Private MultiTrimRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimReturnEditCompleted; it uses Return in full where TrimRetNew uses Ret.
        ''' </summary>
        Private TrimReturnEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiTrimReturnEditCompleted.
        ''' </summary>
        Private MultiTrimReturnEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kTrimRetSaveCompleted.
        ''' </summary>
        Private kTrimRetSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimDeleteReturnCompleted.
        ''' </summary>
        Private TrimDeleteReturnOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabQcNewCompleted.
        ''' </summary>
        Private FabQcNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiFabQcNewCompleted.
        ''' </summary>
        Private MultiFabQcNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kFabQcSaveCompleted.
        ''' </summary>
        Private kFabQcSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabQcEditCompleted.
        ''' </summary>
        Private FabQcEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiFabQcEditCompleted.
        ''' </summary>
        Private MultiFabQcEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabGenQcPrintCompleted.
        ''' </summary>
        Private FabGenQcPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabGenQcPrintTakkaCompleted.
        ''' </summary>
        Private FabGenQcPrintTakkaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabRegQcPrintTakkaCompleted.
        ''' </summary>
        Private FabRegQcPrintTakkaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BillPassNewCompleted.
        ''' </summary>
        Private BillPassNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimBillPassNewCompleted.
        ''' </summary>
        Private TrimBillPassNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kFabBILLSaveCompleted.
        ''' </summary>
        Private kFabBILLSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kTrimBILLSaveCompleted.
        ''' </summary>
        Private kTrimBILLSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BillPassEditCompleted.
        ''' </summary>
        Private BillPassEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimBillPassEditCompleted.
        ''' </summary>
        Private TrimBillPassEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GreyFillOrderDtlCompleted.
        ''' </summary>
        Private GreyFillOrderDtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kGreyPurSaveCompleted.
        ''' </summary>
        Private kGreyPurSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UpdateCloseCompleted.
        ''' </summary>
        Private UpdateCloseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GreyPurRetCompleted.
        ''' </summary>
        Private GreyPurRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kGenPurSaveCompleted.
        ''' </summary>
        Private kGenPurSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GenPurRetCompleted.
        ''' </summary>
        Private GenPurRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kOthPurSaveCompleted.
        ''' </summary>
        Private kOthPurSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OthPurRetCompleted.
        ''' </summary>
        Private OthPurRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OthRetNewCompleted.
        ''' </summary>
        Private OthRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OthRetEditCompleted.
        ''' </summary>
        Private OthRetEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' kOthRecSave1 and kOthRecSave are distinct operations with their own fields and events.
        ''' The trailing 1 is part of the name.
        ''' </summary>
        Private kOthRecSave1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private kOthRecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SH_OtherRecieptPrintCompleted; the Reciept spelling is part of the name.
        ''' </summary>
        Private SH_OtherRecieptPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveDcOutCompleted.
        ''' </summary>
        Private SaveDcOutOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveDcInCompleted.
        ''' </summary>
        Private SaveDcInOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteDcOutCompleted.
        ''' </summary>
        Private DeleteDcOutOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteDcINCompleted; the capital N is only case.
        ''' </summary>
        Private DeleteDcINOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetDcOutCompleted.
        ''' </summary>
        Private RetDcOutOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetDcInCompleted.
        ''' </summary>
        Private RetDcInOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RetDcOutToINCompleted.
        ''' </summary>
        Private RetDcOutToINOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OthPurPrintCompleted.
        ''' </summary>
        Private OthPurPrintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabReturnNewCompleted; FabRetNew further down is a different name.
        ''' </summary>
        Private FabReturnNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiFabReturnNewCompleted.
        ''' </summary>
        Private MultiFabReturnNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabReturnEditCompleted; FabRetEdit further down is separate.
        ''' </summary>
        Private FabReturnEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MultiFabReturnEditCompleted.
        ''' </summary>
        Private MultiFabReturnEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bEndorsReqRptCompleted.
        ''' </summary>
        Private bEndorsReqRptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with zBuyerOrderCmntCompleted.
        ''' </summary>
        Private zBuyerOrderCmntOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BuyerCmntRetCompleted.
        ''' </summary>
        Private BuyerCmntRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MeasurementSaveCompleted.
        ''' </summary>
        Private MeasurementSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MeasurementRetCompleted.
        ''' </summary>
        Private MeasurementRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ToGetColorSizeDetCompleted.
        ''' </summary>
        Private ToGetColorSizeDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FBomDtlRetCompleted.
        ''' </summary>
        Private FBomDtlRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bFBomSaveCompleted.
        ''' </summary>
        Private bFBomSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BudRetNewCompleted.
        ''' </summary>
        Private BudRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KBudgetSaveCompleted.
        ''' </summary>
        Private KBudgetSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BudRetEditCompleted.
        ''' </summary>
        Private BudRetEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurchaseSaveCompleted; TrimPurchaseSaveNew below is separate.
        ''' </summary>
        Private TrimPurchaseSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurchaseSaveNewCompleted.
        ''' </summary>
        Private TrimPurchaseSaveNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurchaseDeleteCompleted.
        ''' </summary>
        Private TrimPurchaseDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurchaseRetCompleted.
        ''' </summary>
        Private TrimPurchaseRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurchaseRetNewCompleted; TrimPurNewRet a few fields down puts New before
        ''' Ret.
        ''' </summary>
        Private TrimPurchaseRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurchaseCostDetCompleted.
        ''' </summary>
        Private TrimPurchaseCostDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimPurNewRetCompleted.
        ''' </summary>
        Private TrimPurNewRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimPurRetCompleted.
        ''' </summary>
        Private bTrimPurRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimPurchaseSaveCompleted.
        ''' </summary>
        Private bTrimPurchaseSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KTrimGenPurRetCompleted.
        ''' </summary>
        Private KTrimGenPurRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SpecRetCompleted.
        ''' </summary>
        Private SpecRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kFabPurSaveCompleted.
        ''' </summary>
        Private kFabPurSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PurUpdCompleted.
        ''' </summary>
        Private PurUpdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UpdDtlCompleted.
        ''' </summary>
        Private UpdDtlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabPurRetCompleted.
        ''' </summary>
        Private FabPurRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PrevRateCompleted.
        ''' </summary>
        Private PrevRateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KRateRetCompleted.
        ''' </summary>
        Private KRateRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KBudgetRateCompleted.
        ''' </summary>
        Private KBudgetRateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessNewCompleted; the Gar-prefixed set follows.
        ''' </summary>
        Private ProcessNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessPOSaveCompleted.
        ''' </summary>
        Private ProcessPOSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessEditCompleted.
        ''' </summary>
        Private ProcessEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GarProcessNewCompleted.
        ''' </summary>
        Private GarProcessNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GarProcessPOSaveCompleted.
        ''' </summary>
        Private GarProcessPOSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GarProcessEditCompleted.
        ''' </summary>
        Private GarProcessEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderReconsSaveCompleted.
        ''' </summary>
        Private OrderReconsSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with OrderReconsEditCompleted.
        ''' </summary>
        Private OrderReconsEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PDCOUTNewCompleted.
        ''' </summary>
        Private PDCOUTNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcDCOutSaveCompleted.
        ''' </summary>
        Private ProcDCOutSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PDCOUTEditCompleted.
        ''' </summary>
        Private PDCOUTEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GPDCOUTNewCompleted.
        ''' </summary>
        Private GPDCOUTNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProdDCOutSaveCompleted; Prod and Proc differ by one letter, so ProcDCOutSave
        ''' above is easy to confuse with it.
        ''' </summary>
        Private ProdDCOutSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GPDCOUTEditCompleted.
        ''' </summary>
        Private GPDCOUTEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PDCINNewCompleted.
        ''' </summary>
        Private PDCINNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcDCInSaveCompleted.
        ''' </summary>
        Private ProcDCInSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PDCINEditCompleted.
        ''' </summary>
        Private PDCINEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GPDCINNewCompleted.
        ''' </summary>
        Private GPDCINNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProdDCInSaveCompleted.
        ''' </summary>
        Private ProdDCInSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GPDCINEditCompleted.
        ''' </summary>
        Private GPDCINEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabRetNewCompleted.
        ''' </summary>
        Private FabRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kFabRecSaveCompleted.
        ''' </summary>
        Private kFabRecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RecUpdCompleted.
        ''' </summary>
        Private RecUpdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabRetEditCompleted.
        ''' </summary>
        Private FabRetEditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessAssignSaveCompleted; the t-prefixed tProcessAssignSave is separate.
        ''' </summary>
        Private ProcessAssignSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rPurProcessLoadCompleted.
        ''' </summary>
        Private rPurProcessLoadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tProcessAssignSaveCompleted.
        ''' </summary>
        Private tProcessAssignSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessAssignRetCompleted.
        ''' </summary>
        Private ProcessAssignRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tProcessAssignRetCompleted.
        ''' </summary>
        Private tProcessAssignRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessAssignDeleteCompleted.
        ''' </summary>
        Private ProcessAssignDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UpdateCriticalPathCompleted.
        ''' </summary>
        Private UpdateCriticalPathOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InsertCriticalPathCompleted.
        ''' </summary>
        Private InsertCriticalPathOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DeleteCriticalPathCompleted.
        ''' </summary>
        Private DeleteCriticalPathOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InsertWIPCompleted.
        ''' </summary>
        Private InsertWIPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UpdateTaskCompleted.
        ''' </summary>
        Private UpdateTaskOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetImageCompleted.
        ''' </summary>
        Private GetImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetTACompleted.
        ''' </summary>
        Private GetTAOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TargetSaveCompleted; TargetSaveMove is separate.
        ''' </summary>
        Private TargetSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveSalesCountryCompleted.
        ''' </summary>
        Private SaveSalesCountryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveDepartmentCompleted.
        ''' </summary>
        Private SaveDepartmentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveDesginationCompleted; the spelling is part of the name.
        ''' </summary>
        Private SaveDesginationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TargetSaveMoveCompleted.
        ''' </summary>
        Private TargetSaveMoveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricSpecSaveCompleted; PropFabricSpecSave is separate.
        ''' </summary>
        Private FabricSpecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimSpecSaveCompleted.
        ''' </summary>
        Private TrimSpecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with VOrderCancellationSaveCompleted.
        ''' </summary>
        Private VOrderCancellationSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricSpecRetrieveCompleted.
        ''' </summary>
        Private FabricSpecRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricPropSpecRetrieveCompleted.
        ''' </summary>
        Private FabricPropSpecRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ToGetColorSizeProcessCompleted.
        ''' </summary>
        Private ToGetColorSizeProcessOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ToGetAssortQtyCompleted.
        ''' </summary>
        Private ToGetAssortQtyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricSpecDelCompleted.
        ''' </summary>
        Private FabricSpecDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimSpecDelCompleted.
        ''' </summary>
        Private TrimSpecDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PropFabricSpecSaveCompleted.
        ''' </summary>
        Private PropFabricSpecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimSpecSaveCompleted.
        ''' </summary>
        Private bTrimSpecSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with MTrimSpecSavenewCompleted. If its M were changed to b, the name would clash
        ''' with bTrimSpecSaveNew below, since Visual Basic treats Savenew and SaveNew as the same.
        ''' </summary>
        Private MTrimSpecSavenewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimSpecSaveNewCompleted.
        ''' </summary>
        Private bTrimSpecSaveNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bFabSpecRetCompleted.
        ''' </summary>
        Private bFabSpecRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimSpecRetCompleted.
        ''' </summary>
        Private bTrimSpecRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimSpecRetFormSampleReqCompleted.
        ''' </summary>
        Private bTrimSpecRetFormSampleReqOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimSpecRetNewCompleted.
        ''' </summary>
        Private bTrimSpecRetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rTrimSpecDelCompleted.
        ''' </summary>
        Private rTrimSpecDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rFabSpecDelCompleted.
        ''' </summary>
        Private rFabSpecDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bTrimSpecUpdDelCompleted.
        ''' </summary>
        Private bTrimSpecUpdDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderDetNewCompleted.
        ''' </summary>
        Private WorkOrderDetNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderSaveCompleted.
        ''' </summary>
        Private WorkOrderSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderRetCompleted; WorkOrderRet_CutSlip further down is separate.
        ''' </summary>
        Private WorkOrderRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderDeleteCompleted.
        ''' </summary>
        Private WorkOrderDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessSaveCompleted.
        ''' </summary>
        Private ProcessSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcRetCompleted.
        ''' </summary>
        Private ProcRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with DelWoInsCompleted.
        ''' </summary>
        Private DelWoInsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InstSaveCompleted.
        ''' </summary>
        Private InstSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with InstRetCompleted.
        ''' </summary>
        Private InstRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with LoadCompCompleted.
        ''' </summary>
        Private LoadCompOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bDocColorSizeRetCompleted; bDocColSizeRet below is a different name.
        ''' </summary>
        Private bDocColorSizeRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bDocColSizeRetCompleted.
        ''' </summary>
        Private bDocColSizeRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bEndorsDelCompleted.
        ''' </summary>
        Private bEndorsDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bEndorsRetCompleted.
        ''' </summary>
        Private bEndorsRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bEndorsSaveCompleted.
        ''' </summary>
        Private bEndorsSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with EnquiryDeleteCompleted.
        ''' </summary>
        Private EnquiryDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kEnquirySaveCompleted.
        ''' </summary>
        Private kEnquirySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with EnqRetCompleted.
        ''' </summary>
        Private EnqRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PatternSaveCompleted.
        ''' </summary>
        Private PatternSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with PatternRetCompleted.
        ''' </summary>
        Private PatternRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bCostSaveCompleted.
        ''' </summary>
        Private bCostSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SwatchImageRetriveCompleted.
        ''' </summary>
        Private SwatchImageRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricPrintRetriveCompleted.
        ''' </summary>
        Private FabricPrintRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricReceiptPrintRetriveCompleted.
        ''' </summary>
        Private FabricReceiptPrintRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CostHdrRetCompleted.
        ''' </summary>
        Private CostHdrRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KCostPhotoRetrieveCompleted.
        ''' </summary>
        Private KCostPhotoRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CostDtlRetCompleted.
        ''' </summary>
        Private CostDtlRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CostPrintRetCompleted.
        ''' </summary>
        Private CostPrintRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CostingPhotoRetriveCompleted.
        ''' </summary>
        Private CostingPhotoRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CostAmendCompleted.
        ''' </summary>
        Private CostAmendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KPCostSaveCompleted.
        ''' </summary>
        Private KPCostSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KSamplePhotoRetrieveCompleted.
        ''' </summary>
        Private KSamplePhotoRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kSampleSaveCompleted.
        ''' </summary>
        Private kSampleSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kSampleCutSlipSaveCompleted.
        ''' </summary>
        Private kSampleCutSlipSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with kSampleDispatchSaveCompleted.
        ''' </summary>
        Private kSampleDispatchSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SampleRetCompleted.
        ''' </summary>
        Private SampleRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SampleTranRetCompleted, distinct from SampleTranRetrieve higher up.
        ''' </summary>
        Private SampleTranRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SamplingPhotoRetriveCompleted.
        ''' </summary>
        Private SamplingPhotoRetriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SaveKnitCostingCompleted.
        ''' </summary>
        Private SaveKnitCostingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KnitCostRetCompleted.
        ''' </summary>
        Private KnitCostRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with KnitCostingDeleteCompleted.
        ''' </summary>
        Private KnitCostingDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CommercialCostSaveCompleted.
        ''' </summary>
        Private CommercialCostSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CommercialCostRetCompleted.
        ''' </summary>
        Private CommercialCostRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CommercialCostDeleteCompleted.
        ''' </summary>
        Private CommercialCostDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with Purchase_DeleteCompleted.
        ''' </summary>
        Private Purchase_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with SalesSaveCompleted.
        ''' </summary>
        Private SalesSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetSalesMaxNoCompleted.
        ''' </summary>
        Private GetSalesMaxNoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with Purchase_RetCompleted.
        ''' </summary>
        Private Purchase_RetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BuyerOrderSaveCompleted; tBuyerOrderSave is separate.
        ''' </summary>
        Private BuyerOrderSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetBuyerMaxNoCompleted.
        ''' </summary>
        Private GetBuyerMaxNoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BuyerOrder_RetCompleted.
        ''' </summary>
        Private BuyerOrder_RetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with BuyerOrder_DeleteCompleted.
        ''' </summary>
        Private BuyerOrder_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CreateXMLFileCompleted.
        ''' </summary>
        Private CreateXMLFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ChkRecordsCompleted.
        ''' </summary>
        Private ChkRecordsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ReturnConStringCompleted.
        ''' </summary>
        Private ReturnConStringOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Renaming the EcecuteQuery field to this spelling would declare this name twice and fail
        ''' to compile.
        ''' </summary>
        Private ExecuteQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ReturnDatasetFromQueryCompleted.
        ''' </summary>
        Private ReturnDatasetFromQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ExecuteQueryNewCompleted.
        ''' </summary>
        Private ExecuteQueryNewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RemoteQueryCompleted.
        ''' </summary>
        Private RemoteQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ExecuteQuery_MCompleted.
        ''' </summary>
        Private ExecuteQuery_MOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ReadFileCompleted.
        ''' </summary>
        Private ReadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WriteFileCompleted.
        ''' </summary>
        Private WriteFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricRequestCompleted.
        ''' </summary>
        Private FabricRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderRequestCompleted.
        ''' </summary>
        Private WorkOrderRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TrimRequestCompleted.
        ''' </summary>
        Private TrimRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tBuyerOrderSaveCompleted; tBuyerOrderSaveV2 is separate.
        ''' </summary>
        Private tBuyerOrderSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tBuyerOrderRetrieveCompleted.
        ''' </summary>
        Private tBuyerOrderRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tBuyerOrderDeleteCompleted.
        ''' </summary>
        Private tBuyerOrderDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WSavePictureCompleted.
        ''' </summary>
        Private WSavePictureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with tBuyerOrderSaveV2Completed.
        ''' </summary>
        Private tBuyerOrderSaveV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rAssortmentInsertCompleted.
        ''' </summary>
        Private rAssortmentInsertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with AssortRetCompleted.
        ''' </summary>
        Private AssortRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with AssortDelCompleted.
        ''' </summary>
        Private AssortDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with CAssortDelCompleted.
        ''' </summary>
        Private CAssortDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bCAssortmentInsertCompleted.
        ''' </summary>
        Private bCAssortmentInsertOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bCAssortRetCompleted.
        ''' </summary>
        Private bCAssortRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FindMACAddressCompleted.
        ''' </summary>
        Private FindMACAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TATemplateRetCompleted.
        ''' </summary>
        Private TATemplateRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with TATemplateSaveCompleted.
        ''' </summary>
        Private TATemplateSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with WorkOrderRet_CutSlipCompleted.
        ''' </summary>
        Private WorkOrderRet_CutSlipOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetUpdatedExeDateCompleted.
        ''' </summary>
        Private GetUpdatedExeDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GetStringCompleted.
        ''' </summary>
        Private GetStringOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rSeasonSaveCompleted; the r-prefixed Save and Del pairs run from here to
        ''' rCountDel.
        ''' </summary>
        Private rSeasonSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rSeasonDelCompleted.
        ''' </summary>
        Private rSeasonDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rStylishSaveCompleted.
        ''' </summary>
        Private rStylishSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rStylishDelCompleted.
        ''' </summary>
        Private rStylishDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rSampleTypeSaveCompleted.
        ''' </summary>
        Private rSampleTypeSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rSampleTypeDelCompleted.
        ''' </summary>
        Private rSampleTypeDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rTypeSaveCompleted.
        ''' </summary>
        Private rTypeSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rTypeDelCompleted.
        ''' </summary>
        Private rTypeDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rDivisionSaveCompleted.
        ''' </summary>
        Private rDivisionSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rDivisionDelCompleted.
        ''' </summary>
        Private rDivisionDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rContentSaveCompleted.
        ''' </summary>
        Private rContentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rContentDelCompleted.
        ''' </summary>
        Private rContentDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rComponentSaveCompleted.
        ''' </summary>
        Private rComponentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rComponentDelCompleted.
        ''' </summary>
        Private rComponentDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rTrackSaveCompleted.
        ''' </summary>
        Private rTrackSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rTrackDelCompleted.
        ''' </summary>
        Private rTrackDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCountSaveCompleted.
        ''' </summary>
        Private rCountSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCountDelCompleted.
        ''' </summary>
        Private rCountDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rBuyerSaveCompleted.
        ''' </summary>
        Private rBuyerSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rBuyerDetCompleted.
        ''' </summary>
        Private rBuyerDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rBuyerMstDeleteCompleted.
        ''' </summary>
        Private rBuyerMstDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bBuyerPortFolioSaveCompleted.
        ''' </summary>
        Private bBuyerPortFolioSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bBuyerPortFolioReteriveCompleted.
        ''' </summary>
        Private bBuyerPortFolioReteriveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with bBuyerPortFolioDeleteCompleted.
        ''' </summary>
        Private bBuyerPortFolioDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RSaveBankAssignCompleted; the capital R differs only in case from the small r
        ''' of rCompanySave.
        ''' </summary>
        Private RSaveBankAssignOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with RSaveRegAndVATCompleted.
        ''' </summary>
        Private RSaveRegAndVATOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCompanySaveCompleted.
        ''' </summary>
        Private rCompanySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCompanyDetCompleted.
        ''' </summary>
        Private rCompanyDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCompanyMstDeleteCompleted.
        ''' </summary>
        Private rCompanyMstDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rGenMstSaveCompleted; the next two fields use General in full.
        ''' </summary>
        Private rGenMstSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rGeneralDetCompleted.
        ''' </summary>
        Private rGeneralDetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rGeneralMstDeleteCompleted.
        ''' </summary>
        Private rGeneralMstDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCountrySaveCompleted.
        ''' </summary>
        Private rCountrySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rCountryDeleteCompleted.
        ''' </summary>
        Private rCountryDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rGarmentSaveCompleted.
        ''' </summary>
        Private rGarmentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with GarmentMstRetCompleted.
        ''' </summary>
        Private GarmentMstRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rGarmentDelCompleted.
        ''' </summary>
        Private rGarmentDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricMstSaveCompleted.
        ''' </summary>
        Private FabricMstSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with FabricMstRetCompleted.
        ''' </summary>
        Private FabricMstRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with YarnMstSaveCompleted.
        ''' </summary>
        Private YarnMstSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with YarnMstRetCompleted.
        ''' </summary>
        Private YarnMstRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with rUserSaveCompleted.
        ''' </summary>
        Private rUserSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with UserRetCompleted.
        ''' </summary>
        Private UserRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Pairs with ProcessMstSaveCompleted, the last callback field; the Boolean that follows is
        ''' not one of them.
        ''' </summary>
        Private ProcessMstSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is a Boolean, so it starts as False until something in the class sets it. It stands
        ''' apart from the callback fields and has no matching event.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Event LCRequestOrderPrintCompleted As LCRequestOrderPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event BLCTransferSaveCompleted As BLCTransferSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCEntrySaveCompleted As LCEntrySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCEntryRetriveCompleted As LCEntryRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCAmendmentSaveCompleted As LCAmendmentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCAmendRetriveCompleted As LCAmendRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event CommercialInvoiceSaveCompleted As CommercialInvoiceSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ComecialInvoiceRetriveCompleted As ComecialInvoiceRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event RetriveAgainstLCNOCompleted As RetriveAgainstLCNOCompletedEventHandler
        
        '''<remarks/>
        Public Event CommercialHeaderPrintCompleted As CommercialHeaderPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event CommercialDetailPrintCompleted As CommercialDetailPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event BLCNoRetriveCompleted As BLCNoRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProformaSaveCompleted As ProformaSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BPINoRetriveCompleted As BPINoRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProformaHeaderPrintCompleted As ProformaHeaderPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event ProformaDetailPrintCompleted As ProformaDetailPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event PITermsPrintCompleted As PITermsPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event InspectionSaveCompleted As InspectionSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event InspectionCreationRetriveCompleted As InspectionCreationRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event InspectionCertificatePrintCompleted As InspectionCertificatePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event InspectionCertificateOrderNoPrintCompleted As InspectionCertificateOrderNoPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event InspectionCertificateStyleNoPrintCompleted As InspectionCertificateStyleNoPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryRetCompleted As FactoryRetCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryPasswordUpdateCompleted As FactoryPasswordUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event RetriveAllSampleImageCompleted As RetriveAllSampleImageCompletedEventHandler
        
        '''<remarks/>
        Public Event RetriveAllImageCompleted As RetriveAllImageCompletedEventHandler
        
        '''<remarks/>
        Public Event SampleImageSaveCompleted As SampleImageSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderSheetReteriveForPrintCompleted As OrderSheetReteriveForPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveHistoryCompleted As SaveHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event bLCMasterSaveCompleted As bLCMasterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCMasterDeleteCompleted As LCMasterDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event PostShipmentSaveCompleted As PostShipmentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PostShipmentRetriveCompleted As PostShipmentRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCMasterRetriveCompleted As LCMasterRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event RetrieveProcessNameCompleted As RetrieveProcessNameCompletedEventHandler
        
        '''<remarks/>
        Public Event BasicTrimTemplate_HeaderAndDetail_SaveCompleted As BasicTrimTemplate_HeaderAndDetail_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ColorSizeRetSumCompleted As ColorSizeRetSumCompletedEventHandler
        
        '''<remarks/>
        Public Event Trims_HeaderAndDetail_SaveCompleted As Trims_HeaderAndDetail_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event Common_Columns_UpdateCompleted As Common_Columns_UpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event HeaderAndDetail_SaveCompleted As HeaderAndDetail_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MasterSaveCompleted As MasterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event Connection_InformationsCompleted As Connection_InformationsCompletedEventHandler
        
        '''<remarks/>
        Public Event SupplierPISaveCompleted As SupplierPISaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SupplierPIPaymentSaveCompleted As SupplierPIPaymentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ForwarderBillEntrySaveCompleted As ForwarderBillEntrySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ForwarderBillPaymentSaveCompleted As ForwarderBillPaymentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GenDcdrRetCompleted As GenDcdrRetCompletedEventHandler
        
        '''<remarks/>
        Public Event kTDSHEADSaveCompleted As kTDSHEADSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event KCritPathPhotoRetrieveCompleted As KCritPathPhotoRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event BSamplePictureSaveCompleted As BSamplePictureSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ImageRetriveCompleted As ImageRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event ImageSaveCompleted As ImageSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ImageIdSaveCompleted As ImageIdSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SelectGblBudgetDtlCompleted As SelectGblBudgetDtlCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveGlobalBudgetCompleted As SaveGlobalBudgetCompletedEventHandler
        
        '''<remarks/>
        Public Event SelectGblBudgetHdrCompleted As SelectGblBudgetHdrCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckRecordInYearCompleted As CheckRecordInYearCompletedEventHandler
        
        '''<remarks/>
        Public Event rUOMSaveCompleted As rUOMSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rCatSaveCompleted As rCatSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rUOMDeleteCompleted As rUOMDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event rCatDeleteCompleted As rCatDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event rUOMConvSaveCompleted As rUOMConvSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rUOMConvDeleteCompleted As rUOMConvDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ChartMsgInsertCompleted As ChartMsgInsertCompletedEventHandler
        
        '''<remarks/>
        Public Event KAlertMessageSendCompleted As KAlertMessageSendCompletedEventHandler
        
        '''<remarks/>
        Public Event bSizeSaveCompleted As bSizeSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BSupplierCostingSaveCompleted As BSupplierCostingSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SupplierCostPrintRetCompleted As SupplierCostPrintRetCompletedEventHandler
        
        '''<remarks/>
        Public Event SupplierCostNoRetrieveCompleted As SupplierCostNoRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event PhotoRetriveCompleted As PhotoRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessDescRetrieveCompleted As ProcessDescRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event bColorSaveCompleted As bColorSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event bColorDeleteCompleted As bColorDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event RepColorMstCompleted As RepColorMstCompletedEventHandler
        
        '''<remarks/>
        Public Event PreCostingSummaryRetCompleted As PreCostingSummaryRetCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryCostingSummaryRetCompleted As FactoryCostingSummaryRetCompletedEventHandler
        
        '''<remarks/>
        Public Event PreCostingRetCompleted As PreCostingRetCompletedEventHandler
        
        '''<remarks/>
        Public Event PreCostAmendCompleted As PreCostAmendCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryCostAmendCompleted As FactoryCostAmendCompletedEventHandler
        
        '''<remarks/>
        Public Event bPreCostingSaveCompleted As bPreCostingSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event bFactoryPreCostingSaveCompleted As bFactoryPreCostingSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SampleTranRetrieveCompleted As SampleTranRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event SampleCutSlipTranRetrieveCompleted As SampleCutSlipTranRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event SampleDispatchTranRetrieveCompleted As SampleDispatchTranRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event PreCostingPrintingCompleted As PreCostingPrintingCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryCostPrintingCompleted As FactoryCostPrintingCompletedEventHandler
        
        '''<remarks/>
        Public Event TorsatraFactoryCostPrintingCompleted As TorsatraFactoryCostPrintingCompletedEventHandler
        
        '''<remarks/>
        Public Event VImageRetriveCompleted As VImageRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderSheetPrintingCompleted As OrderSheetPrintingCompletedEventHandler
        
        '''<remarks/>
        Public Event ImagePrintCompleted As ImagePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event SampleCrystalPrintCompleted As SampleCrystalPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event BSampleImageCompleted As BSampleImageCompletedEventHandler
        
        '''<remarks/>
        Public Event BookedOrderPrintCompleted As BookedOrderPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FillDatasetFromProcedureForTAStatusLoginCompleted As FillDatasetFromProcedureForTAStatusLoginCompletedEventHandler
        
        '''<remarks/>
        Public Event vGetTATemplatePrintCompleted As vGetTATemplatePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricReqPrintingCompleted As FabricReqPrintingCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimReqPrintingCompleted As TrimReqPrintingCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderPrintCompleted As WorkOrderPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryOrderSheetReteriveForPrintCompleted As FactoryOrderSheetReteriveForPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event BSpecialTermSaveCompleted As BSpecialTermSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCRequestSaveCompleted As LCRequestSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCRequestRetriveCompleted As LCRequestRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event Logistics_LCRequestRetriveCompleted As Logistics_LCRequestRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event LCRequestPrintCompleted As LCRequestPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event VTimeAndStudySaveCompleted As VTimeAndStudySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TimeStudyRet_RptCompleted As TimeStudyRet_RptCompletedEventHandler
        
        '''<remarks/>
        Public Event TimeStudyRetCompleted As TimeStudyRetCompletedEventHandler
        
        '''<remarks/>
        Public Event MoveMachinesCompleted As MoveMachinesCompletedEventHandler
        
        '''<remarks/>
        Public Event HourChatRetCompleted As HourChatRetCompletedEventHandler
        
        '''<remarks/>
        Public Event OptrDtlRetCompleted As OptrDtlRetCompletedEventHandler
        
        '''<remarks/>
        Public Event GarmentCostRetCompleted As GarmentCostRetCompletedEventHandler
        
        '''<remarks/>
        Public Event BalanceCutQtyRetCompleted As BalanceCutQtyRetCompletedEventHandler
        
        '''<remarks/>
        Public Event HourwiseComProdRetCompleted As HourwiseComProdRetCompletedEventHandler
        
        '''<remarks/>
        Public Event HourwiseProdRetCompleted As HourwiseProdRetCompletedEventHandler
        
        '''<remarks/>
        Public Event MachineTypeSaveCompleted As MachineTypeSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event OperationSaveCompleted As OperationSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event EmployeeMasterSaveCompleted As EmployeeMasterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event StartEffSaveCompleted As StartEffSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FlatDescMasterSaveCompleted As FlatDescMasterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PartMasterSaveCompleted As PartMasterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MachineServiceSaveCompleted As MachineServiceSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ServiceDtlRetCompleted As ServiceDtlRetCompletedEventHandler
        
        '''<remarks/>
        Public Event ServiceReqSaveCompleted As ServiceReqSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MachineMasterSaveCompleted As MachineMasterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ThreadSaveCompleted As ThreadSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetConfigurationCompleted As GetConfigurationCompletedEventHandler
        
        '''<remarks/>
        Public Event SetConfigurationCompleted As SetConfigurationCompletedEventHandler
        
        '''<remarks/>
        Public Event UnitwiseStatusRetCompleted As UnitwiseStatusRetCompletedEventHandler
        
        '''<remarks/>
        Public Event MachineDtlRetCompleted As MachineDtlRetCompletedEventHandler
        
        '''<remarks/>
        Public Event LineStatusRetCompleted As LineStatusRetCompletedEventHandler
        
        '''<remarks/>
        Public Event OptrPerformRetCompleted As OptrPerformRetCompletedEventHandler
        
        '''<remarks/>
        Public Event UnitStatusRetCompleted As UnitStatusRetCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimGreyFillOrderDtlCompleted As TrimGreyFillOrderDtlCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessUpdateCloseCompleted As ProcessUpdateCloseCompletedEventHandler
        
        '''<remarks/>
        Public Event KTrimProcRetCompleted As KTrimProcRetCompletedEventHandler
        
        '''<remarks/>
        Public Event KTrimProcCombRetCompleted As KTrimProcCombRetCompletedEventHandler
        
        '''<remarks/>
        Public Event KTrimGreyPurSaveCompleted As KTrimGreyPurSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event OCRPrintCompleted As OCRPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event SH_BuyerOrdAmendCompleted As SH_BuyerOrdAmendCompletedEventHandler
        
        '''<remarks/>
        Public Event kShipmentSaveCompleted As kShipmentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event KShipEditCompleted As KShipEditCompletedEventHandler
        
        '''<remarks/>
        Public Event kJobSaveCompleted As kJobSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event kSampleSizeSaveCompleted As kSampleSizeSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetProdDetCompleted As GetProdDetCompletedEventHandler
        
        '''<remarks/>
        Public Event GetProdLOTCompleted As GetProdLOTCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCMTCompleted As GetCMTCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPostCostCompleted As GetPostCostCompletedEventHandler
        
        '''<remarks/>
        Public Event LOTSaveCompleted As LOTSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event RETLOTCompleted As RETLOTCompletedEventHandler
        
        '''<remarks/>
        Public Event FileWriteCompleted As FileWriteCompletedEventHandler
        
        '''<remarks/>
        Public Event FileReadCompleted As FileReadCompletedEventHandler
        
        '''<remarks/>
        Public Event MachDCOutSaveCompleted As MachDCOutSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MachDCINSaveCompleted As MachDCINSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcBillPassNewCompleted As ProcBillPassNewCompletedEventHandler
        
        '''<remarks/>
        Public Event GarmentBillPassNewCompleted As GarmentBillPassNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kProcBILLSaveCompleted As kProcBILLSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event VGarmentBILLSaveCompleted As VGarmentBILLSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcBillPassEditCompleted As ProcBillPassEditCompletedEventHandler
        
        '''<remarks/>
        Public Event GarmentBillPassEditCompleted As GarmentBillPassEditCompletedEventHandler
        
        '''<remarks/>
        Public Event kJFabRecSaveCompleted As kJFabRecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event kJTrimRecSaveCompleted As kJTrimRecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TestMethodCompleted As TestMethodCompletedEventHandler
        
        '''<remarks/>
        Public Event GeneralDcEntrySaveCompleted As GeneralDcEntrySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DailyProdSaveCompleted As DailyProdSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DailyProdDelCompleted As DailyProdDelCompletedEventHandler
        
        '''<remarks/>
        Public Event ProdProcessSummaryCompleted As ProdProcessSummaryCompletedEventHandler
        
        '''<remarks/>
        Public Event kBomRecNewCompleted As kBomRecNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kBomRecEditCompleted As kBomRecEditCompletedEventHandler
        
        '''<remarks/>
        Public Event kBomISsNewCompleted As kBomISsNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kBomIssEditCompleted As kBomIssEditCompletedEventHandler
        
        '''<remarks/>
        Public Event BOMIssueRetSaveCompleted As BOMIssueRetSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event KBomRecDelCompleted As KBomRecDelCompletedEventHandler
        
        '''<remarks/>
        Public Event KBomIssDelCompleted As KBomIssDelCompletedEventHandler
        
        '''<remarks/>
        Public Event BOMTransactionDeleteCompleted As BOMTransactionDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event BomPrintCompleted As BomPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event sGetUserRightsCompleted As sGetUserRightsCompletedEventHandler
        
        '''<remarks/>
        Public Event sSaveUserRightsCompleted As sSaveUserRightsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveTrackAssignmentCompleted As SaveTrackAssignmentCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTaskAssignMentCompleted As GetTaskAssignMentCompletedEventHandler
        
        '''<remarks/>
        Public Event SheduleTACompleted As SheduleTACompletedEventHandler
        
        '''<remarks/>
        Public Event EcecuteProcedureCompleted As EcecuteProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteProcedureCompleted As ExecuteProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDeleteHistoryCompleted As SaveDeleteHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event EcecuteQueryCompleted As EcecuteQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event FillDatasetFromQueryCompleted As FillDatasetFromQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnDatasetFromProcedureCompleted As ReturnDatasetFromProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event FillDatasetFromProcedureCompleted As FillDatasetFromProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricGeneralIssueHdrInsertCompleted As FabricGeneralIssueHdrInsertCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricGeneralIssueDeleteCompleted As FabricGeneralIssueDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricGeneralIssueRetriveCompleted As FabricGeneralIssueRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimGreyIssNewCompleted As TrimGreyIssNewCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimGreyIssueSaveCompleted As TrimGreyIssueSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimGreyIssEditCompleted As TrimGreyIssEditCompletedEventHandler
        
        '''<remarks/>
        Public Event VehMOvSaveCompleted As VehMOvSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PayHolidaySaveCompleted As PayHolidaySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PayHolidayDeleteCompleted As PayHolidayDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRegSaveCompleted As TrimRegSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRegIssueDeleteCompleted As TrimRegIssueDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRegIssueRetNewCompleted As TrimRegIssueRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderHdrRetCompleted As WorkOrderHdrRetCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRegIssuesRetCompleted As TrimRegIssuesRetCompletedEventHandler
        
        '''<remarks/>
        Public Event TestSaveCompleted As TestSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurPlanSaveCompleted As PurPlanSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurPlanDeleteCompleted As PurPlanDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event PurPlanFabRetriveCompleted As PurPlanFabRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurPlanTrimRetriveCompleted As PurPlanTrimRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurPlanFabRptRetriveCompleted As PurPlanFabRptRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurPlanTrimRptRetriveCompleted As PurPlanTrimRptRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event UserPasswordUpdateCompleted As UserPasswordUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event PostAcutalPoPlacedCompleted As PostAcutalPoPlacedCompletedEventHandler
        
        '''<remarks/>
        Public Event PoTaxDetRetCompleted As PoTaxDetRetCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderSheetCompleted As OrderSheetCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderSheetCntryCompleted As OrderSheetCntryCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAllTaxDetCompleted As GetAllTaxDetCompletedEventHandler
        
        '''<remarks/>
        Public Event PoTaxFabricRetCompleted As PoTaxFabricRetCompletedEventHandler
        
        '''<remarks/>
        Public Event PoTaxProcessRetCompleted As PoTaxProcessRetCompletedEventHandler
        
        '''<remarks/>
        Public Event RegenerateOrderCompleted As RegenerateOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event RegenerateBOMCompleted As RegenerateBOMCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderSlnoInsertCompleted As OrderSlnoInsertCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderTranferCompleted As OrderTranferCompletedEventHandler
        
        '''<remarks/>
        Public Event ColorTranferCompleted As ColorTranferCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCompanyMstCompleted As RepCompanyMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepBuyerMstCompleted As RepBuyerMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepGenMstCompleted As RepGenMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepGarmentMstCompleted As RepGarmentMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepSeasonMstCompleted As RepSeasonMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCommonMstCompleted As RepCommonMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepComponentMstCompleted As RepComponentMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepContentMstCompleted As RepContentMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepTrackMstCompleted As RepTrackMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCountMstCompleted As RepCountMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCountryMstCompleted As RepCountryMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepFabricMstCompleted As RepFabricMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepTrimMstCompleted As RepTrimMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepTaxMstCompleted As RepTaxMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepBuyerLogMstCompleted As RepBuyerLogMstCompletedEventHandler
        
        '''<remarks/>
        Public Event RepBuyerLogMst_MultiCompleted As RepBuyerLogMst_MultiCompletedEventHandler
        
        '''<remarks/>
        Public Event GrFabricCompleted As GrFabricCompletedEventHandler
        
        '''<remarks/>
        Public Event GrTrimsCompleted As GrTrimsCompletedEventHandler
        
        '''<remarks/>
        Public Event PrintDcInCompleted As PrintDcInCompletedEventHandler
        
        '''<remarks/>
        Public Event PrintDcOUtCompleted As PrintDcOUtCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricPurchasePrintCompleted As FabricPurchasePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurchasePrintCompleted As TrimPurchasePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveTrimOtherIssuesCompleted As SaveTrimOtherIssuesCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteTrimIssueCompleted As DeleteTrimIssueCompletedEventHandler
        
        '''<remarks/>
        Public Event RetTrimIssueCompleted As RetTrimIssueCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveParametersCompleted As SaveParametersCompletedEventHandler
        
        '''<remarks/>
        Public Event RetParametersCompleted As RetParametersCompletedEventHandler
        
        '''<remarks/>
        Public Event RetTrimGeneralIssueCompleted As RetTrimGeneralIssueCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveTrimGeneralIssuesCompleted As SaveTrimGeneralIssuesCompletedEventHandler
        
        '''<remarks/>
        Public Event FabRecPrintCompleted As FabRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOFabGenRecPrintCompleted As MultiPOFabGenRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOFabGenQcPrintCompleted As MultiPOFabGenQcPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOFabGenQcPrintTakkaCompleted As MultiPOFabGenQcPrintTakkaCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOFabRegQcPrintTakkaCompleted As MultiPOFabRegQcPrintTakkaCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOFabRecPrintCompleted As MultiPOFabRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOFabRetPrintCompleted As MultiPOFabRetPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOTRimRetPrintCompleted As MultiPOTRimRetPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOFabGenReturnPrintCompleted As MultiPOFabGenReturnPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOTrimGenReturnPrintCompleted As MultiPOTrimGenReturnPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiQCFabRecPrintCompleted As MultiQCFabRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiQCTrimRecPrintCompleted As MultiQCTrimRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiPOTrimRecPrintCompleted As MultiPOTrimRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FabQcPrintCompleted As FabQcPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event GreyFabIssuePrintCompleted As GreyFabIssuePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimProcessIssuePrintCompleted As TrimProcessIssuePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FabIssuePrintCompleted As FabIssuePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FabRetPrintCompleted As FabRetPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRecPrintCompleted As TrimRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimQcPrintCompleted As TrimQcPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRetPrintCompleted As TrimRetPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimIssPrintCompleted As TrimIssPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCustomCompleted As RepCustomCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCustomSaveCompleted As RepCustomSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricRequestIPOCompleted As FabricRequestIPOCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRequestIPOCompleted As TrimRequestIPOCompletedEventHandler
        
        '''<remarks/>
        Public Event NewDailyProdSaveCompleted As NewDailyProdSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DlyProdColorRetCompleted As DlyProdColorRetCompletedEventHandler
        
        '''<remarks/>
        Public Event DlyProdSizeRetCompleted As DlyProdSizeRetCompletedEventHandler
        
        '''<remarks/>
        Public Event NewDailyProdDelCompleted As NewDailyProdDelCompletedEventHandler
        
        '''<remarks/>
        Public Event VFabUnitRetSaveCompleted As VFabUnitRetSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricReceiptSaveCompleted As FabricReceiptSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricIssueSaveCompleted As FabricIssueSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricImageSaveCompleted As FabricImageSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event VTrimUnitRetSaveCompleted As VTrimUnitRetSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event kFabRetSaveCompleted As kFabRetSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteReturnCompleted As DeleteReturnCompletedEventHandler
        
        '''<remarks/>
        Public Event FabIssueNewCompleted As FabIssueNewCompletedEventHandler
        
        '''<remarks/>
        Public Event GreyIssueNewCompleted As GreyIssueNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kFabIssSaveCompleted As kFabIssSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabIssEditCompleted As FabIssEditCompletedEventHandler
        
        '''<remarks/>
        Public Event GreyIssEditCompleted As GreyIssEditCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteIssueCompleted As DeleteIssueCompletedEventHandler
        
        '''<remarks/>
        Public Event GreyDeleteIssueCompleted As GreyDeleteIssueCompletedEventHandler
        
        '''<remarks/>
        Public Event StockCheckCompleted As StockCheckCompletedEventHandler
        
        '''<remarks/>
        Public Event IPOQTYCompleted As IPOQTYCompletedEventHandler
        
        '''<remarks/>
        Public Event FabGenIssuePrintCompleted As FabGenIssuePrintCompletedEventHandler
        
        '''<remarks/>
        Public Event BomRawMatCompleted As BomRawMatCompletedEventHandler
        
        '''<remarks/>
        Public Event BookedOrderCompleted As BookedOrderCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderFinishedCompleted As OrderFinishedCompletedEventHandler
        
        '''<remarks/>
        Public Event ProdProcessRetCompleted As ProdProcessRetCompletedEventHandler
        
        '''<remarks/>
        Public Event DefaultDetailsCompleted As DefaultDetailsCompletedEventHandler
        
        '''<remarks/>
        Public Event ComponentRetCompleted As ComponentRetCompletedEventHandler
        
        '''<remarks/>
        Public Event DefaultSaveCompleted As DefaultSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SelBuyerRetCompleted As SelBuyerRetCompletedEventHandler
        
        '''<remarks/>
        Public Event sysRetCompleted As sysRetCompletedEventHandler
        
        '''<remarks/>
        Public Event ColorSizeRetCompleted As ColorSizeRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bSpecOrderColorSizeRetCompleted As bSpecOrderColorSizeRetCompletedEventHandler
        
        '''<remarks/>
        Public Event tFabricSpecCompleted As tFabricSpecCompletedEventHandler
        
        '''<remarks/>
        Public Event tFabSpecDeleteCompleted As tFabSpecDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event tFabricSpecRetCompleted As tFabricSpecRetCompletedEventHandler
        
        '''<remarks/>
        Public Event tFabricSpecFabricIDsFromSampleCompleted As tFabricSpecFabricIDsFromSampleCompletedEventHandler
        
        '''<remarks/>
        Public Event tYarnSpecCompleted As tYarnSpecCompletedEventHandler
        
        '''<remarks/>
        Public Event tYarnSpecDeleteCompleted As tYarnSpecDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event tYarnSpecRetCompleted As tYarnSpecRetCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveRestoreCompleted As SaveRestoreCompletedEventHandler
        
        '''<remarks/>
        Public Event RestoreMeCompleted As RestoreMeCompletedEventHandler
        
        '''<remarks/>
        Public Event ApprovedSaveCompleted As ApprovedSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FooterSaveCompleted As FooterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FooterRetCompleted As FooterRetCompletedEventHandler
        
        '''<remarks/>
        Public Event JobSaveCompleted As JobSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MDiarySaveCompleted As MDiarySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabAppSaveCompleted As FabAppSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetURLCompleted As GetURLCompletedEventHandler
        
        '''<remarks/>
        Public Event GetURLOutSideCompleted As GetURLOutSideCompletedEventHandler
        
        '''<remarks/>
        Public Event FabCLoseSaveCompleted As FabCLoseSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event JobCompSaveCompleted As JobCompSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event kMemoSaveCompleted As kMemoSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event tDefaultDtlRetCompleted As tDefaultDtlRetCompletedEventHandler
        
        '''<remarks/>
        Public Event ProdProcessSaveCompleted As ProdProcessSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event tDefaultDetailCompleted As tDefaultDetailCompletedEventHandler
        
        '''<remarks/>
        Public Event tDefaultDeleteCompleted As tDefaultDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DefaultRetCompleted As DefaultRetCompletedEventHandler
        
        '''<remarks/>
        Public Event TestingCompleted As TestingCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveParameterDtlCompleted As SaveParameterDtlCompletedEventHandler
        
        '''<remarks/>
        Public Event RetParameterDtlCompleted As RetParameterDtlCompletedEventHandler
        
        '''<remarks/>
        Public Event LoginRetCompleted As LoginRetCompletedEventHandler
        
        '''<remarks/>
        Public Event FabGenRecPrintCompleted As FabGenRecPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiFabRetEditCompleted As MultiFabRetEditCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRecNewCompleted As TrimRecNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kTrimRecSaveCompleted As kTrimRecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRecEditCompleted As TrimRecEditCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiTrimRecEditCompleted As MultiTrimRecEditCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteReceiptCompleted As DeleteReceiptCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimQcNewCompleted As TrimQcNewCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiTrimQcNewCompleted As MultiTrimQcNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kTrimQcSaveCompleted As kTrimQcSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimQcEditCompleted As TrimQcEditCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiTrimQcEditCompleted As MultiTrimQcEditCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteQcCompleted As DeleteQcCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRetNewCompleted As TrimRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiTrimRetNewCompleted As MultiTrimRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimReturnEditCompleted As TrimReturnEditCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiTrimReturnEditCompleted As MultiTrimReturnEditCompletedEventHandler
        
        '''<remarks/>
        Public Event kTrimRetSaveCompleted As kTrimRetSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimDeleteReturnCompleted As TrimDeleteReturnCompletedEventHandler
        
        '''<remarks/>
        Public Event FabQcNewCompleted As FabQcNewCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiFabQcNewCompleted As MultiFabQcNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kFabQcSaveCompleted As kFabQcSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabQcEditCompleted As FabQcEditCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiFabQcEditCompleted As MultiFabQcEditCompletedEventHandler
        
        '''<remarks/>
        Public Event FabGenQcPrintCompleted As FabGenQcPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FabGenQcPrintTakkaCompleted As FabGenQcPrintTakkaCompletedEventHandler
        
        '''<remarks/>
        Public Event FabRegQcPrintTakkaCompleted As FabRegQcPrintTakkaCompletedEventHandler
        
        '''<remarks/>
        Public Event BillPassNewCompleted As BillPassNewCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimBillPassNewCompleted As TrimBillPassNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kFabBILLSaveCompleted As kFabBILLSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event kTrimBILLSaveCompleted As kTrimBILLSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BillPassEditCompleted As BillPassEditCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimBillPassEditCompleted As TrimBillPassEditCompletedEventHandler
        
        '''<remarks/>
        Public Event GreyFillOrderDtlCompleted As GreyFillOrderDtlCompletedEventHandler
        
        '''<remarks/>
        Public Event kGreyPurSaveCompleted As kGreyPurSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateCloseCompleted As UpdateCloseCompletedEventHandler
        
        '''<remarks/>
        Public Event GreyPurRetCompleted As GreyPurRetCompletedEventHandler
        
        '''<remarks/>
        Public Event kGenPurSaveCompleted As kGenPurSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GenPurRetCompleted As GenPurRetCompletedEventHandler
        
        '''<remarks/>
        Public Event kOthPurSaveCompleted As kOthPurSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event OthPurRetCompleted As OthPurRetCompletedEventHandler
        
        '''<remarks/>
        Public Event OthRetNewCompleted As OthRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event OthRetEditCompleted As OthRetEditCompletedEventHandler
        
        '''<remarks/>
        Public Event kOthRecSave1Completed As kOthRecSave1CompletedEventHandler
        
        '''<remarks/>
        Public Event kOthRecSaveCompleted As kOthRecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SH_OtherRecieptPrintCompleted As SH_OtherRecieptPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDcOutCompleted As SaveDcOutCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDcInCompleted As SaveDcInCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteDcOutCompleted As DeleteDcOutCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteDcINCompleted As DeleteDcINCompletedEventHandler
        
        '''<remarks/>
        Public Event RetDcOutCompleted As RetDcOutCompletedEventHandler
        
        '''<remarks/>
        Public Event RetDcInCompleted As RetDcInCompletedEventHandler
        
        '''<remarks/>
        Public Event RetDcOutToINCompleted As RetDcOutToINCompletedEventHandler
        
        '''<remarks/>
        Public Event OthPurPrintCompleted As OthPurPrintCompletedEventHandler
        
        '''<remarks/>
        Public Event FabReturnNewCompleted As FabReturnNewCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiFabReturnNewCompleted As MultiFabReturnNewCompletedEventHandler
        
        '''<remarks/>
        Public Event FabReturnEditCompleted As FabReturnEditCompletedEventHandler
        
        '''<remarks/>
        Public Event MultiFabReturnEditCompleted As MultiFabReturnEditCompletedEventHandler
        
        '''<remarks/>
        Public Event bEndorsReqRptCompleted As bEndorsReqRptCompletedEventHandler
        
        '''<remarks/>
        Public Event zBuyerOrderCmntCompleted As zBuyerOrderCmntCompletedEventHandler
        
        '''<remarks/>
        Public Event BuyerCmntRetCompleted As BuyerCmntRetCompletedEventHandler
        
        '''<remarks/>
        Public Event MeasurementSaveCompleted As MeasurementSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MeasurementRetCompleted As MeasurementRetCompletedEventHandler
        
        '''<remarks/>
        Public Event ToGetColorSizeDetCompleted As ToGetColorSizeDetCompletedEventHandler
        
        '''<remarks/>
        Public Event FBomDtlRetCompleted As FBomDtlRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bFBomSaveCompleted As bFBomSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BudRetNewCompleted As BudRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event KBudgetSaveCompleted As KBudgetSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BudRetEditCompleted As BudRetEditCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurchaseSaveCompleted As TrimPurchaseSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurchaseSaveNewCompleted As TrimPurchaseSaveNewCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurchaseDeleteCompleted As TrimPurchaseDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurchaseRetCompleted As TrimPurchaseRetCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurchaseRetNewCompleted As TrimPurchaseRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurchaseCostDetCompleted As TrimPurchaseCostDetCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimPurNewRetCompleted As TrimPurNewRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimPurRetCompleted As bTrimPurRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimPurchaseSaveCompleted As bTrimPurchaseSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event KTrimGenPurRetCompleted As KTrimGenPurRetCompletedEventHandler
        
        '''<remarks/>
        Public Event SpecRetCompleted As SpecRetCompletedEventHandler
        
        '''<remarks/>
        Public Event kFabPurSaveCompleted As kFabPurSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurUpdCompleted As PurUpdCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdDtlCompleted As UpdDtlCompletedEventHandler
        
        '''<remarks/>
        Public Event FabPurRetCompleted As FabPurRetCompletedEventHandler
        
        '''<remarks/>
        Public Event PrevRateCompleted As PrevRateCompletedEventHandler
        
        '''<remarks/>
        Public Event KRateRetCompleted As KRateRetCompletedEventHandler
        
        '''<remarks/>
        Public Event KBudgetRateCompleted As KBudgetRateCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessNewCompleted As ProcessNewCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessPOSaveCompleted As ProcessPOSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessEditCompleted As ProcessEditCompletedEventHandler
        
        '''<remarks/>
        Public Event GarProcessNewCompleted As GarProcessNewCompletedEventHandler
        
        '''<remarks/>
        Public Event GarProcessPOSaveCompleted As GarProcessPOSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GarProcessEditCompleted As GarProcessEditCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderReconsSaveCompleted As OrderReconsSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event OrderReconsEditCompleted As OrderReconsEditCompletedEventHandler
        
        '''<remarks/>
        Public Event PDCOUTNewCompleted As PDCOUTNewCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcDCOutSaveCompleted As ProcDCOutSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PDCOUTEditCompleted As PDCOUTEditCompletedEventHandler
        
        '''<remarks/>
        Public Event GPDCOUTNewCompleted As GPDCOUTNewCompletedEventHandler
        
        '''<remarks/>
        Public Event ProdDCOutSaveCompleted As ProdDCOutSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GPDCOUTEditCompleted As GPDCOUTEditCompletedEventHandler
        
        '''<remarks/>
        Public Event PDCINNewCompleted As PDCINNewCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcDCInSaveCompleted As ProcDCInSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PDCINEditCompleted As PDCINEditCompletedEventHandler
        
        '''<remarks/>
        Public Event GPDCINNewCompleted As GPDCINNewCompletedEventHandler
        
        '''<remarks/>
        Public Event ProdDCInSaveCompleted As ProdDCInSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GPDCINEditCompleted As GPDCINEditCompletedEventHandler
        
        '''<remarks/>
        Public Event FabRetNewCompleted As FabRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event kFabRecSaveCompleted As kFabRecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event RecUpdCompleted As RecUpdCompletedEventHandler
        
        '''<remarks/>
        Public Event FabRetEditCompleted As FabRetEditCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessAssignSaveCompleted As ProcessAssignSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rPurProcessLoadCompleted As rPurProcessLoadCompletedEventHandler
        
        '''<remarks/>
        Public Event tProcessAssignSaveCompleted As tProcessAssignSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessAssignRetCompleted As ProcessAssignRetCompletedEventHandler
        
        '''<remarks/>
        Public Event tProcessAssignRetCompleted As tProcessAssignRetCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessAssignDeleteCompleted As ProcessAssignDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateCriticalPathCompleted As UpdateCriticalPathCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertCriticalPathCompleted As InsertCriticalPathCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteCriticalPathCompleted As DeleteCriticalPathCompletedEventHandler
        
        '''<remarks/>
        Public Event InsertWIPCompleted As InsertWIPCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateTaskCompleted As UpdateTaskCompletedEventHandler
        
        '''<remarks/>
        Public Event GetImageCompleted As GetImageCompletedEventHandler
        
        '''<remarks/>
        Public Event GetTACompleted As GetTACompletedEventHandler
        
        '''<remarks/>
        Public Event TargetSaveCompleted As TargetSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveSalesCountryCompleted As SaveSalesCountryCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDepartmentCompleted As SaveDepartmentCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDesginationCompleted As SaveDesginationCompletedEventHandler
        
        '''<remarks/>
        Public Event TargetSaveMoveCompleted As TargetSaveMoveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricSpecSaveCompleted As FabricSpecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimSpecSaveCompleted As TrimSpecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event VOrderCancellationSaveCompleted As VOrderCancellationSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricSpecRetrieveCompleted As FabricSpecRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricPropSpecRetrieveCompleted As FabricPropSpecRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event ToGetColorSizeProcessCompleted As ToGetColorSizeProcessCompletedEventHandler
        
        '''<remarks/>
        Public Event ToGetAssortQtyCompleted As ToGetAssortQtyCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricSpecDelCompleted As FabricSpecDelCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimSpecDelCompleted As TrimSpecDelCompletedEventHandler
        
        '''<remarks/>
        Public Event PropFabricSpecSaveCompleted As PropFabricSpecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimSpecSaveCompleted As bTrimSpecSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MTrimSpecSavenewCompleted As MTrimSpecSavenewCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimSpecSaveNewCompleted As bTrimSpecSaveNewCompletedEventHandler
        
        '''<remarks/>
        Public Event bFabSpecRetCompleted As bFabSpecRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimSpecRetCompleted As bTrimSpecRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimSpecRetFormSampleReqCompleted As bTrimSpecRetFormSampleReqCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimSpecRetNewCompleted As bTrimSpecRetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event rTrimSpecDelCompleted As rTrimSpecDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rFabSpecDelCompleted As rFabSpecDelCompletedEventHandler
        
        '''<remarks/>
        Public Event bTrimSpecUpdDelCompleted As bTrimSpecUpdDelCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderDetNewCompleted As WorkOrderDetNewCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderSaveCompleted As WorkOrderSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderRetCompleted As WorkOrderRetCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderDeleteCompleted As WorkOrderDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessSaveCompleted As ProcessSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcRetCompleted As ProcRetCompletedEventHandler
        
        '''<remarks/>
        Public Event DelWoInsCompleted As DelWoInsCompletedEventHandler
        
        '''<remarks/>
        Public Event InstSaveCompleted As InstSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event InstRetCompleted As InstRetCompletedEventHandler
        
        '''<remarks/>
        Public Event LoadCompCompleted As LoadCompCompletedEventHandler
        
        '''<remarks/>
        Public Event bDocColorSizeRetCompleted As bDocColorSizeRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bDocColSizeRetCompleted As bDocColSizeRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bEndorsDelCompleted As bEndorsDelCompletedEventHandler
        
        '''<remarks/>
        Public Event bEndorsRetCompleted As bEndorsRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bEndorsSaveCompleted As bEndorsSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event EnquiryDeleteCompleted As EnquiryDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event kEnquirySaveCompleted As kEnquirySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event EnqRetCompleted As EnqRetCompletedEventHandler
        
        '''<remarks/>
        Public Event PatternSaveCompleted As PatternSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PatternRetCompleted As PatternRetCompletedEventHandler
        
        '''<remarks/>
        Public Event bCostSaveCompleted As bCostSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SwatchImageRetriveCompleted As SwatchImageRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricPrintRetriveCompleted As FabricPrintRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricReceiptPrintRetriveCompleted As FabricReceiptPrintRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event CostHdrRetCompleted As CostHdrRetCompletedEventHandler
        
        '''<remarks/>
        Public Event KCostPhotoRetrieveCompleted As KCostPhotoRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event CostDtlRetCompleted As CostDtlRetCompletedEventHandler
        
        '''<remarks/>
        Public Event CostPrintRetCompleted As CostPrintRetCompletedEventHandler
        
        '''<remarks/>
        Public Event CostingPhotoRetriveCompleted As CostingPhotoRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event CostAmendCompleted As CostAmendCompletedEventHandler
        
        '''<remarks/>
        Public Event KPCostSaveCompleted As KPCostSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event KSamplePhotoRetrieveCompleted As KSamplePhotoRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event kSampleSaveCompleted As kSampleSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event kSampleCutSlipSaveCompleted As kSampleCutSlipSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event kSampleDispatchSaveCompleted As kSampleDispatchSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SampleRetCompleted As SampleRetCompletedEventHandler
        
        '''<remarks/>
        Public Event SampleTranRetCompleted As SampleTranRetCompletedEventHandler
        
        '''<remarks/>
        Public Event SamplingPhotoRetriveCompleted As SamplingPhotoRetriveCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveKnitCostingCompleted As SaveKnitCostingCompletedEventHandler
        
        '''<remarks/>
        Public Event KnitCostRetCompleted As KnitCostRetCompletedEventHandler
        
        '''<remarks/>
        Public Event KnitCostingDeleteCompleted As KnitCostingDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event CommercialCostSaveCompleted As CommercialCostSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event CommercialCostRetCompleted As CommercialCostRetCompletedEventHandler
        
        '''<remarks/>
        Public Event CommercialCostDeleteCompleted As CommercialCostDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event Purchase_DeleteCompleted As Purchase_DeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesSaveCompleted As SalesSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSalesMaxNoCompleted As GetSalesMaxNoCompletedEventHandler
        
        '''<remarks/>
        Public Event Purchase_RetCompleted As Purchase_RetCompletedEventHandler
        
        '''<remarks/>
        Public Event BuyerOrderSaveCompleted As BuyerOrderSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBuyerMaxNoCompleted As GetBuyerMaxNoCompletedEventHandler
        
        '''<remarks/>
        Public Event BuyerOrder_RetCompleted As BuyerOrder_RetCompletedEventHandler
        
        '''<remarks/>
        Public Event BuyerOrder_DeleteCompleted As BuyerOrder_DeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateXMLFileCompleted As CreateXMLFileCompletedEventHandler
        
        '''<remarks/>
        Public Event ChkRecordsCompleted As ChkRecordsCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnConStringCompleted As ReturnConStringCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQueryCompleted As ExecuteQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnDatasetFromQueryCompleted As ReturnDatasetFromQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQueryNewCompleted As ExecuteQueryNewCompletedEventHandler
        
        '''<remarks/>
        Public Event RemoteQueryCompleted As RemoteQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQuery_MCompleted As ExecuteQuery_MCompletedEventHandler
        
        '''<remarks/>
        Public Event ReadFileCompleted As ReadFileCompletedEventHandler
        
        '''<remarks/>
        Public Event WriteFileCompleted As WriteFileCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricRequestCompleted As FabricRequestCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderRequestCompleted As WorkOrderRequestCompletedEventHandler
        
        '''<remarks/>
        Public Event TrimRequestCompleted As TrimRequestCompletedEventHandler
        
        '''<remarks/>
        Public Event tBuyerOrderSaveCompleted As tBuyerOrderSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event tBuyerOrderRetrieveCompleted As tBuyerOrderRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event tBuyerOrderDeleteCompleted As tBuyerOrderDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event WSavePictureCompleted As WSavePictureCompletedEventHandler
        
        '''<remarks/>
        Public Event tBuyerOrderSaveV2Completed As tBuyerOrderSaveV2CompletedEventHandler
        
        '''<remarks/>
        Public Event rAssortmentInsertCompleted As rAssortmentInsertCompletedEventHandler
        
        '''<remarks/>
        Public Event AssortRetCompleted As AssortRetCompletedEventHandler
        
        '''<remarks/>
        Public Event AssortDelCompleted As AssortDelCompletedEventHandler
        
        '''<remarks/>
        Public Event CAssortDelCompleted As CAssortDelCompletedEventHandler
        
        '''<remarks/>
        Public Event bCAssortmentInsertCompleted As bCAssortmentInsertCompletedEventHandler
        
        '''<remarks/>
        Public Event bCAssortRetCompleted As bCAssortRetCompletedEventHandler
        
        '''<remarks/>
        Public Event FindMACAddressCompleted As FindMACAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event TATemplateRetCompleted As TATemplateRetCompletedEventHandler
        
        '''<remarks/>
        Public Event TATemplateSaveCompleted As TATemplateSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event WorkOrderRet_CutSlipCompleted As WorkOrderRet_CutSlipCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUpdatedExeDateCompleted As GetUpdatedExeDateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetStringCompleted As GetStringCompletedEventHandler
        
        '''<remarks/>
        Public Event rSeasonSaveCompleted As rSeasonSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rSeasonDelCompleted As rSeasonDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rStylishSaveCompleted As rStylishSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rStylishDelCompleted As rStylishDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rSampleTypeSaveCompleted As rSampleTypeSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rSampleTypeDelCompleted As rSampleTypeDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rTypeSaveCompleted As rTypeSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rTypeDelCompleted As rTypeDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rDivisionSaveCompleted As rDivisionSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rDivisionDelCompleted As rDivisionDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rContentSaveCompleted As rContentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rContentDelCompleted As rContentDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rComponentSaveCompleted As rComponentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rComponentDelCompleted As rComponentDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rTrackSaveCompleted As rTrackSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rTrackDelCompleted As rTrackDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rCountSaveCompleted As rCountSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rCountDelCompleted As rCountDelCompletedEventHandler
        
        '''<remarks/>
        Public Event rBuyerSaveCompleted As rBuyerSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rBuyerDetCompleted As rBuyerDetCompletedEventHandler
        
        '''<remarks/>
        Public Event rBuyerMstDeleteCompleted As rBuyerMstDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event bBuyerPortFolioSaveCompleted As bBuyerPortFolioSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event bBuyerPortFolioReteriveCompleted As bBuyerPortFolioReteriveCompletedEventHandler
        
        '''<remarks/>
        Public Event bBuyerPortFolioDeleteCompleted As bBuyerPortFolioDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event RSaveBankAssignCompleted As RSaveBankAssignCompletedEventHandler
        
        '''<remarks/>
        Public Event RSaveRegAndVATCompleted As RSaveRegAndVATCompletedEventHandler
        
        '''<remarks/>
        Public Event rCompanySaveCompleted As rCompanySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rCompanyDetCompleted As rCompanyDetCompletedEventHandler
        
        '''<remarks/>
        Public Event rCompanyMstDeleteCompleted As rCompanyMstDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event rGenMstSaveCompleted As rGenMstSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rGeneralDetCompleted As rGeneralDetCompletedEventHandler
        
        '''<remarks/>
        Public Event rGeneralMstDeleteCompleted As rGeneralMstDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event rCountrySaveCompleted As rCountrySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rCountryDeleteCompleted As rCountryDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event rGarmentSaveCompleted As rGarmentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event GarmentMstRetCompleted As GarmentMstRetCompletedEventHandler
        
        '''<remarks/>
        Public Event rGarmentDelCompleted As rGarmentDelCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricMstSaveCompleted As FabricMstSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FabricMstRetCompleted As FabricMstRetCompletedEventHandler
        
        '''<remarks/>
        Public Event YarnMstSaveCompleted As YarnMstSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event YarnMstRetCompleted As YarnMstRetCompletedEventHandler
        
        '''<remarks/>
        Public Event rUserSaveCompleted As rUserSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event UserRetCompleted As UserRetCompletedEventHandler
        
        '''<remarks/>
        Public Event ProcessMstSaveCompleted As ProcessMstSaveCompletedEventHandler
        
    End Class
    
End Namespace
