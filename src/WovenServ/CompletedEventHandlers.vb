Option Strict Off
Option Explicit On

Namespace WovenServ

    ' The Completed event delegates of the WovenService operations, one for each event that the
    ' proxy declares, and the completion data of the operations whose class no other file holds.
    Public Delegate Sub ApprovedSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ApprovedSaveCompletedEventArgs)
    ''' <summary>
    ''' A handler for an event of this type gets the object that raised it as sender and the
    ''' completion data as e. Visual Basic also lets a handler declare e as a wider type such as
    ''' System.EventArgs, but that handler must cast e back before it can read anything beyond the
    ''' base members.
    ''' </summary>
    Public Delegate Sub AssortDelCompletedEventHandler(ByVal sender As Object, ByVal e As AssortDelCompletedEventArgs)
    Public Delegate Sub AssortRetCompletedEventHandler(ByVal sender As Object, ByVal e As AssortRetCompletedEventArgs)
    Public Delegate Sub BalanceCutQtyRetCompletedEventHandler(ByVal sender As Object, ByVal e As BalanceCutQtyRetCompletedEventArgs)
    Public Delegate Sub BasicTrimTemplate_HeaderAndDetail_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As BasicTrimTemplate_HeaderAndDetail_SaveCompletedEventArgs)
    Public Delegate Sub bBuyerPortFolioDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As bBuyerPortFolioDeleteCompletedEventArgs)
    Public Delegate Sub bBuyerPortFolioReteriveCompletedEventHandler(ByVal sender As Object, ByVal e As bBuyerPortFolioReteriveCompletedEventArgs)
    Public Delegate Sub bBuyerPortFolioSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bBuyerPortFolioSaveCompletedEventArgs)
    Public Delegate Sub bCAssortmentInsertCompletedEventHandler(ByVal sender As Object, ByVal e As bCAssortmentInsertCompletedEventArgs)
    Public Delegate Sub bCAssortRetCompletedEventHandler(ByVal sender As Object, ByVal e As bCAssortRetCompletedEventArgs)
    Public Delegate Sub bColorDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As bColorDeleteCompletedEventArgs)
    Public Delegate Sub bColorSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bColorSaveCompletedEventArgs)
    Public Delegate Sub bCostSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bCostSaveCompletedEventArgs)
    Public Delegate Sub bDocColorSizeRetCompletedEventHandler(ByVal sender As Object, ByVal e As bDocColorSizeRetCompletedEventArgs)
    Public Delegate Sub bDocColSizeRetCompletedEventHandler(ByVal sender As Object, ByVal e As bDocColSizeRetCompletedEventArgs)
    Public Delegate Sub bEndorsDelCompletedEventHandler(ByVal sender As Object, ByVal e As bEndorsDelCompletedEventArgs)
    Public Delegate Sub bEndorsReqRptCompletedEventHandler(ByVal sender As Object, ByVal e As bEndorsReqRptCompletedEventArgs)
    Public Delegate Sub bEndorsRetCompletedEventHandler(ByVal sender As Object, ByVal e As bEndorsRetCompletedEventArgs)
    Public Delegate Sub bEndorsSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bEndorsSaveCompletedEventArgs)
    Public Delegate Sub bFabSpecRetCompletedEventHandler(ByVal sender As Object, ByVal e As bFabSpecRetCompletedEventArgs)
    Public Delegate Sub bFactoryPreCostingSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bFactoryPreCostingSaveCompletedEventArgs)
    Public Delegate Sub bFBomSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bFBomSaveCompletedEventArgs)
    Public Delegate Sub BillPassEditCompletedEventHandler(ByVal sender As Object, ByVal e As BillPassEditCompletedEventArgs)
    Public Delegate Sub BillPassNewCompletedEventHandler(ByVal sender As Object, ByVal e As BillPassNewCompletedEventArgs)
    Public Delegate Sub bLCMasterSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bLCMasterSaveCompletedEventArgs)
    Public Delegate Sub BLCNoRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As BLCNoRetriveCompletedEventArgs)
    Public Delegate Sub BLCTransferSaveCompletedEventHandler(ByVal sender As Object, ByVal e As BLCTransferSaveCompletedEventArgs)
    Public Delegate Sub BOMIssueRetSaveCompletedEventHandler(ByVal sender As Object, ByVal e As BOMIssueRetSaveCompletedEventArgs)
    Public Delegate Sub BomPrintCompletedEventHandler(ByVal sender As Object, ByVal e As BomPrintCompletedEventArgs)
    Public Delegate Sub BomRawMatCompletedEventHandler(ByVal sender As Object, ByVal e As BomRawMatCompletedEventArgs)
    Public Delegate Sub BOMTransactionDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As BOMTransactionDeleteCompletedEventArgs)
    Public Delegate Sub BookedOrderCompletedEventHandler(ByVal sender As Object, ByVal e As BookedOrderCompletedEventArgs)
    Public Delegate Sub BookedOrderPrintCompletedEventHandler(ByVal sender As Object, ByVal e As BookedOrderPrintCompletedEventArgs)
    Public Delegate Sub BPINoRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As BPINoRetriveCompletedEventArgs)
    Public Delegate Sub bPreCostingSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bPreCostingSaveCompletedEventArgs)
    Public Delegate Sub BSampleImageCompletedEventHandler(ByVal sender As Object, ByVal e As BSampleImageCompletedEventArgs)
    Public Delegate Sub BSamplePictureSaveCompletedEventHandler(ByVal sender As Object, ByVal e As BSamplePictureSaveCompletedEventArgs)
    Public Delegate Sub bSizeSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bSizeSaveCompletedEventArgs)
    Public Delegate Sub BSpecialTermSaveCompletedEventHandler(ByVal sender As Object, ByVal e As BSpecialTermSaveCompletedEventArgs)
    Public Delegate Sub bSpecOrderColorSizeRetCompletedEventHandler(ByVal sender As Object, ByVal e As bSpecOrderColorSizeRetCompletedEventArgs)
    Public Delegate Sub BSupplierCostingSaveCompletedEventHandler(ByVal sender As Object, ByVal e As BSupplierCostingSaveCompletedEventArgs)
    Public Delegate Sub bTrimPurchaseSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimPurchaseSaveCompletedEventArgs)
    Public Delegate Sub bTrimPurRetCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimPurRetCompletedEventArgs)
    ''' <summary>
    ''' The e type here is bTrimSaveCompletedEventArgs, declared below. A handler reads the outcome
    ''' as a String from e.Result, but only after it has checked e.Error and e.Cancelled, because
    ''' Result throws in either of those cases.
    ''' </summary>
    Public Delegate Sub bTrimSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimSaveCompletedEventArgs)
    Public Delegate Sub bTrimSpecRetCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimSpecRetCompletedEventArgs)
    Public Delegate Sub bTrimSpecRetFormSampleReqCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimSpecRetFormSampleReqCompletedEventArgs)
    Public Delegate Sub bTrimSpecRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimSpecRetNewCompletedEventArgs)
    Public Delegate Sub bTrimSpecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimSpecSaveCompletedEventArgs)
    Public Delegate Sub bTrimSpecSaveNewCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimSpecSaveNewCompletedEventArgs)
    Public Delegate Sub bTrimSpecUpdDelCompletedEventHandler(ByVal sender As Object, ByVal e As bTrimSpecUpdDelCompletedEventArgs)
    Public Delegate Sub BudRetEditCompletedEventHandler(ByVal sender As Object, ByVal e As BudRetEditCompletedEventArgs)
    Public Delegate Sub BudRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As BudRetNewCompletedEventArgs)
    Public Delegate Sub BuyerCmntRetCompletedEventHandler(ByVal sender As Object, ByVal e As BuyerCmntRetCompletedEventArgs)
    ''' <summary>
    ''' This pairs with BuyerLogSaveCompletedEventArgs below, whose Result is a String converted
    ''' from the first element of the stored results.
    ''' </summary>
    Public Delegate Sub BuyerLogSaveCompletedEventHandler(ByVal sender As Object, ByVal e As BuyerLogSaveCompletedEventArgs)
    Public Delegate Sub BuyerOrder_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As BuyerOrder_DeleteCompletedEventArgs)
    Public Delegate Sub BuyerOrder_RetCompletedEventHandler(ByVal sender As Object, ByVal e As BuyerOrder_RetCompletedEventArgs)
    Public Delegate Sub BuyerOrderSaveCompletedEventHandler(ByVal sender As Object, ByVal e As BuyerOrderSaveCompletedEventArgs)
    ''' <summary>
    ''' This pairs with BuyerRetCompletedEventArgs below. Its Result is an XmlNode rather than a
    ''' String, so a handler walks a node tree instead of reading text.
    ''' </summary>
    Public Delegate Sub BuyerRetCompletedEventHandler(ByVal sender As Object, ByVal e As BuyerRetCompletedEventArgs)
    Public Delegate Sub CAssortDelCompletedEventHandler(ByVal sender As Object, ByVal e As CAssortDelCompletedEventArgs)
    Public Delegate Sub ChartMsgInsertCompletedEventHandler(ByVal sender As Object, ByVal e As ChartMsgInsertCompletedEventArgs)
    Public Delegate Sub CheckRecordInYearCompletedEventHandler(ByVal sender As Object, ByVal e As CheckRecordInYearCompletedEventArgs)
    Public Delegate Sub ChkRecordsCompletedEventHandler(ByVal sender As Object, ByVal e As ChkRecordsCompletedEventArgs)
    Public Delegate Sub ColorSizeRetCompletedEventHandler(ByVal sender As Object, ByVal e As ColorSizeRetCompletedEventArgs)
    Public Delegate Sub ColorSizeRetSumCompletedEventHandler(ByVal sender As Object, ByVal e As ColorSizeRetSumCompletedEventArgs)
    Public Delegate Sub ColorTranferCompletedEventHandler(ByVal sender As Object, ByVal e As ColorTranferCompletedEventArgs)
    Public Delegate Sub ComecialInvoiceRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As ComecialInvoiceRetriveCompletedEventArgs)
    Public Delegate Sub CommercialCostDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As CommercialCostDeleteCompletedEventArgs)
    Public Delegate Sub CommercialCostRetCompletedEventHandler(ByVal sender As Object, ByVal e As CommercialCostRetCompletedEventArgs)
    Public Delegate Sub CommercialCostSaveCompletedEventHandler(ByVal sender As Object, ByVal e As CommercialCostSaveCompletedEventArgs)
    Public Delegate Sub CommercialDetailPrintCompletedEventHandler(ByVal sender As Object, ByVal e As CommercialDetailPrintCompletedEventArgs)
    Public Delegate Sub CommercialHeaderPrintCompletedEventHandler(ByVal sender As Object, ByVal e As CommercialHeaderPrintCompletedEventArgs)
    Public Delegate Sub CommercialInvoiceSaveCompletedEventHandler(ByVal sender As Object, ByVal e As CommercialInvoiceSaveCompletedEventArgs)
    Public Delegate Sub Common_Columns_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As Common_Columns_UpdateCompletedEventArgs)
    Public Delegate Sub ComponentRetCompletedEventHandler(ByVal sender As Object, ByVal e As ComponentRetCompletedEventArgs)
    Public Delegate Sub Connection_InformationsCompletedEventHandler(ByVal sender As Object, ByVal e As Connection_InformationsCompletedEventArgs)
    Public Delegate Sub CostAmendCompletedEventHandler(ByVal sender As Object, ByVal e As CostAmendCompletedEventArgs)
    Public Delegate Sub CostDtlRetCompletedEventHandler(ByVal sender As Object, ByVal e As CostDtlRetCompletedEventArgs)
    Public Delegate Sub CostHdrRetCompletedEventHandler(ByVal sender As Object, ByVal e As CostHdrRetCompletedEventArgs)
    Public Delegate Sub CostingPhotoRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As CostingPhotoRetriveCompletedEventArgs)
    Public Delegate Sub CostPrintRetCompletedEventHandler(ByVal sender As Object, ByVal e As CostPrintRetCompletedEventArgs)
    ''' <summary>
    ''' Unlike most delegates here, e is the base System.ComponentModel.AsyncCompletedEventArgs. A
    ''' handler gets only Error, Cancelled and UserState and has no Result to read, so success shows
    ''' only as Error being Nothing and Cancelled being False.
    ''' </summary>
    Public Delegate Sub CreateXMLFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub DailyProdDelCompletedEventHandler(ByVal sender As Object, ByVal e As DailyProdDelCompletedEventArgs)
    Public Delegate Sub DailyProdSaveCompletedEventHandler(ByVal sender As Object, ByVal e As DailyProdSaveCompletedEventArgs)
    Public Delegate Sub DefaultDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As DefaultDetailsCompletedEventArgs)
    Public Delegate Sub DefaultRetCompletedEventHandler(ByVal sender As Object, ByVal e As DefaultRetCompletedEventArgs)
    Public Delegate Sub DefaultSaveCompletedEventHandler(ByVal sender As Object, ByVal e As DefaultSaveCompletedEventArgs)
    Public Delegate Sub DeleteCriticalPathCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteCriticalPathCompletedEventArgs)
    Public Delegate Sub DeleteDcINCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteDcINCompletedEventArgs)
    Public Delegate Sub DeleteDcOutCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteDcOutCompletedEventArgs)
    Public Delegate Sub DeleteIssueCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteIssueCompletedEventArgs)
    Public Delegate Sub DeleteQcCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteQcCompletedEventArgs)
    Public Delegate Sub DeleteReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReceiptCompletedEventArgs)
    Public Delegate Sub DeleteReturnCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReturnCompletedEventArgs)
    Public Delegate Sub DeleteTrimIssueCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteTrimIssueCompletedEventArgs)
    Public Delegate Sub DelWoInsCompletedEventHandler(ByVal sender As Object, ByVal e As DelWoInsCompletedEventArgs)
    Public Delegate Sub DlyProdColorRetCompletedEventHandler(ByVal sender As Object, ByVal e As DlyProdColorRetCompletedEventArgs)
    Public Delegate Sub DlyProdSizeRetCompletedEventHandler(ByVal sender As Object, ByVal e As DlyProdSizeRetCompletedEventArgs)
    Public Delegate Sub EcecuteProcedureCompletedEventHandler(ByVal sender As Object, ByVal e As EcecuteProcedureCompletedEventArgs)
    Public Delegate Sub EcecuteQueryCompletedEventHandler(ByVal sender As Object, ByVal e As EcecuteQueryCompletedEventArgs)
    Public Delegate Sub EmployeeMasterSaveCompletedEventHandler(ByVal sender As Object, ByVal e As EmployeeMasterSaveCompletedEventArgs)
    Public Delegate Sub EnqRetCompletedEventHandler(ByVal sender As Object, ByVal e As EnqRetCompletedEventArgs)
    Public Delegate Sub EnquiryDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As EnquiryDeleteCompletedEventArgs)
    Public Delegate Sub ExecuteProcedureCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteProcedureCompletedEventArgs)
    Public Delegate Sub ExecuteQueryCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteQueryCompletedEventArgs)
    Public Delegate Sub ExecuteQuery_MCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteQuery_MCompletedEventArgs)
    Public Delegate Sub ExecuteQueryNewCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteQueryNewCompletedEventArgs)
    Public Delegate Sub FabAppSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FabAppSaveCompletedEventArgs)
    Public Delegate Sub FabCLoseSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FabCLoseSaveCompletedEventArgs)
    Public Delegate Sub FabGenIssuePrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabGenIssuePrintCompletedEventArgs)
    Public Delegate Sub FabGenQcPrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabGenQcPrintCompletedEventArgs)
    Public Delegate Sub FabGenQcPrintTakkaCompletedEventHandler(ByVal sender As Object, ByVal e As FabGenQcPrintTakkaCompletedEventArgs)
    Public Delegate Sub FabGenRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabGenRecPrintCompletedEventArgs)
    Public Delegate Sub FabIssEditCompletedEventHandler(ByVal sender As Object, ByVal e As FabIssEditCompletedEventArgs)
    Public Delegate Sub FabIssueNewCompletedEventHandler(ByVal sender As Object, ByVal e As FabIssueNewCompletedEventArgs)
    Public Delegate Sub FabIssuePrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabIssuePrintCompletedEventArgs)
    Public Delegate Sub FabPurRetCompletedEventHandler(ByVal sender As Object, ByVal e As FabPurRetCompletedEventArgs)
    Public Delegate Sub FabQcEditCompletedEventHandler(ByVal sender As Object, ByVal e As FabQcEditCompletedEventArgs)
    Public Delegate Sub FabQcNewCompletedEventHandler(ByVal sender As Object, ByVal e As FabQcNewCompletedEventArgs)
    Public Delegate Sub FabQcPrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabQcPrintCompletedEventArgs)
    Public Delegate Sub FabRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabRecPrintCompletedEventArgs)
    Public Delegate Sub FabRegQcPrintTakkaCompletedEventHandler(ByVal sender As Object, ByVal e As FabRegQcPrintTakkaCompletedEventArgs)
    Public Delegate Sub FabRetEditCompletedEventHandler(ByVal sender As Object, ByVal e As FabRetEditCompletedEventArgs)
    Public Delegate Sub FabRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As FabRetNewCompletedEventArgs)
    Public Delegate Sub FabRetPrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabRetPrintCompletedEventArgs)
    Public Delegate Sub FabReturnEditCompletedEventHandler(ByVal sender As Object, ByVal e As FabReturnEditCompletedEventArgs)
    Public Delegate Sub FabReturnNewCompletedEventHandler(ByVal sender As Object, ByVal e As FabReturnNewCompletedEventArgs)
    Public Delegate Sub FabricGeneralIssueDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As FabricGeneralIssueDeleteCompletedEventArgs)
    Public Delegate Sub FabricGeneralIssueHdrInsertCompletedEventHandler(ByVal sender As Object, ByVal e As FabricGeneralIssueHdrInsertCompletedEventArgs)
    Public Delegate Sub FabricGeneralIssueRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricGeneralIssueRetriveCompletedEventArgs)
    Public Delegate Sub FabricImageSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricImageSaveCompletedEventArgs)
    Public Delegate Sub FabricIssueSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricIssueSaveCompletedEventArgs)
    ''' <summary>
    ''' Its e type, FabricMstRetCompletedEventArgs below, returns an XmlNode. The FabricMstSave
    ''' delegate on the next line returns a String, so the two cannot share one handler method that
    ''' reads Result.
    ''' </summary>
    Public Delegate Sub FabricMstRetCompletedEventHandler(ByVal sender As Object, ByVal e As FabricMstRetCompletedEventArgs)
    ''' <summary>
    ''' This pairs with FabricMstSaveCompletedEventArgs below. Here e.Result is a String, not the
    ''' node that the FabricMstRet handler on the line above receives.
    ''' </summary>
    Public Delegate Sub FabricMstSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricMstSaveCompletedEventArgs)
    Public Delegate Sub FabricPrintRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricPrintRetriveCompletedEventArgs)
    Public Delegate Sub FabricPropSpecRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricPropSpecRetrieveCompletedEventArgs)
    Public Delegate Sub FabricPurchasePrintCompletedEventHandler(ByVal sender As Object, ByVal e As FabricPurchasePrintCompletedEventArgs)
    ''' <summary>
    ''' The receipt print routine calls FabricReceiptPrintRetrive on a WovenService instance and
    ''' uses the returned DataSet at once. That path waits for the result itself and does not go
    ''' through this delegate.
    ''' </summary>
    Public Delegate Sub FabricReceiptPrintRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricReceiptPrintRetriveCompletedEventArgs)
    Public Delegate Sub FabricReceiptSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricReceiptSaveCompletedEventArgs)
    Public Delegate Sub FabricReqPrintingCompletedEventHandler(ByVal sender As Object, ByVal e As FabricReqPrintingCompletedEventArgs)
    Public Delegate Sub FabricRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FabricRequestCompletedEventArgs)
    Public Delegate Sub FabricRequestIPOCompletedEventHandler(ByVal sender As Object, ByVal e As FabricRequestIPOCompletedEventArgs)
    Public Delegate Sub FabricSpecDelCompletedEventHandler(ByVal sender As Object, ByVal e As FabricSpecDelCompletedEventArgs)
    Public Delegate Sub FabricSpecRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricSpecRetrieveCompletedEventArgs)
    Public Delegate Sub FabricSpecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FabricSpecSaveCompletedEventArgs)
    Public Delegate Sub FactoryCostAmendCompletedEventHandler(ByVal sender As Object, ByVal e As FactoryCostAmendCompletedEventArgs)
    Public Delegate Sub FactoryCostingSummaryRetCompletedEventHandler(ByVal sender As Object, ByVal e As FactoryCostingSummaryRetCompletedEventArgs)
    Public Delegate Sub FactoryCostPrintingCompletedEventHandler(ByVal sender As Object, ByVal e As FactoryCostPrintingCompletedEventArgs)
    Public Delegate Sub FactoryOrderSheetReteriveForPrintCompletedEventHandler(ByVal sender As Object, ByVal e As FactoryOrderSheetReteriveForPrintCompletedEventArgs)
    Public Delegate Sub FactoryPasswordUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As FactoryPasswordUpdateCompletedEventArgs)
    Public Delegate Sub FactoryRetCompletedEventHandler(ByVal sender As Object, ByVal e As FactoryRetCompletedEventArgs)
    Public Delegate Sub FBomDtlRetCompletedEventHandler(ByVal sender As Object, ByVal e As FBomDtlRetCompletedEventArgs)
    Public Delegate Sub FileReadCompletedEventHandler(ByVal sender As Object, ByVal e As FileReadCompletedEventArgs)
    Public Delegate Sub FileWriteCompletedEventHandler(ByVal sender As Object, ByVal e As FileWriteCompletedEventArgs)
    Public Delegate Sub FillDatasetFromProcedureCompletedEventHandler(ByVal sender As Object, ByVal e As FillDatasetFromProcedureCompletedEventArgs)
    Public Delegate Sub FillDatasetFromProcedureForTAStatusLoginCompletedEventHandler(ByVal sender As Object, ByVal e As FillDatasetFromProcedureForTAStatusLoginCompletedEventArgs)
    Public Delegate Sub FillDatasetFromQueryCompletedEventHandler(ByVal sender As Object, ByVal e As FillDatasetFromQueryCompletedEventArgs)
    Public Delegate Sub FindMACAddressCompletedEventHandler(ByVal sender As Object, ByVal e As FindMACAddressCompletedEventArgs)
    Public Delegate Sub FlatDescMasterSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FlatDescMasterSaveCompletedEventArgs)
    Public Delegate Sub FooterRetCompletedEventHandler(ByVal sender As Object, ByVal e As FooterRetCompletedEventArgs)
    Public Delegate Sub FooterSaveCompletedEventHandler(ByVal sender As Object, ByVal e As FooterSaveCompletedEventArgs)
    Public Delegate Sub ForwarderBillEntrySaveCompletedEventHandler(ByVal sender As Object, ByVal e As ForwarderBillEntrySaveCompletedEventArgs)
    Public Delegate Sub ForwarderBillPaymentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ForwarderBillPaymentSaveCompletedEventArgs)
    Public Delegate Sub GarmentBillPassEditCompletedEventHandler(ByVal sender As Object, ByVal e As GarmentBillPassEditCompletedEventArgs)
    Public Delegate Sub GarmentBillPassNewCompletedEventHandler(ByVal sender As Object, ByVal e As GarmentBillPassNewCompletedEventArgs)
    Public Delegate Sub GarmentCostRetCompletedEventHandler(ByVal sender As Object, ByVal e As GarmentCostRetCompletedEventArgs)
    ''' <summary>
    ''' This pairs with GarmentMstRetCompletedEventArgs below, so e.Result gives an XmlNode and
    ''' throws if the call failed or was cancelled.
    ''' </summary>
    Public Delegate Sub GarmentMstRetCompletedEventHandler(ByVal sender As Object, ByVal e As GarmentMstRetCompletedEventArgs)
    Public Delegate Sub GarProcessEditCompletedEventHandler(ByVal sender As Object, ByVal e As GarProcessEditCompletedEventArgs)
    Public Delegate Sub GarProcessNewCompletedEventHandler(ByVal sender As Object, ByVal e As GarProcessNewCompletedEventArgs)
    Public Delegate Sub GarProcessPOSaveCompletedEventHandler(ByVal sender As Object, ByVal e As GarProcessPOSaveCompletedEventArgs)
    Public Delegate Sub GenDcdrRetCompletedEventHandler(ByVal sender As Object, ByVal e As GenDcdrRetCompletedEventArgs)
    Public Delegate Sub GeneralDcEntrySaveCompletedEventHandler(ByVal sender As Object, ByVal e As GeneralDcEntrySaveCompletedEventArgs)
    Public Delegate Sub GenPurRetCompletedEventHandler(ByVal sender As Object, ByVal e As GenPurRetCompletedEventArgs)
    Public Delegate Sub GetAllTaxDetCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllTaxDetCompletedEventArgs)
    Public Delegate Sub GetBuyerMaxNoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBuyerMaxNoCompletedEventArgs)
    Public Delegate Sub GetCMTCompletedEventHandler(ByVal sender As Object, ByVal e As GetCMTCompletedEventArgs)
    Public Delegate Sub GetConfigurationCompletedEventHandler(ByVal sender As Object, ByVal e As GetConfigurationCompletedEventArgs)
    Public Delegate Sub GetImageCompletedEventHandler(ByVal sender As Object, ByVal e As GetImageCompletedEventArgs)
    Public Delegate Sub GetPostCostCompletedEventHandler(ByVal sender As Object, ByVal e As GetPostCostCompletedEventArgs)
    Public Delegate Sub GetProdDetCompletedEventHandler(ByVal sender As Object, ByVal e As GetProdDetCompletedEventArgs)
    Public Delegate Sub GetProdLOTCompletedEventHandler(ByVal sender As Object, ByVal e As GetProdLOTCompletedEventArgs)
    Public Delegate Sub GetSalesMaxNoCompletedEventHandler(ByVal sender As Object, ByVal e As GetSalesMaxNoCompletedEventArgs)
    Public Delegate Sub GetStringCompletedEventHandler(ByVal sender As Object, ByVal e As GetStringCompletedEventArgs)
    Public Delegate Sub GetTACompletedEventHandler(ByVal sender As Object, ByVal e As GetTACompletedEventArgs)
    Public Delegate Sub GetTaskAssignMentCompletedEventHandler(ByVal sender As Object, ByVal e As GetTaskAssignMentCompletedEventArgs)
    Public Delegate Sub GetUpdatedExeDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdatedExeDateCompletedEventArgs)
    Public Delegate Sub GetURLCompletedEventHandler(ByVal sender As Object, ByVal e As GetURLCompletedEventArgs)
    Public Delegate Sub GetURLOutSideCompletedEventHandler(ByVal sender As Object, ByVal e As GetURLOutSideCompletedEventArgs)
    Public Delegate Sub GPDCINEditCompletedEventHandler(ByVal sender As Object, ByVal e As GPDCINEditCompletedEventArgs)
    Public Delegate Sub GPDCINNewCompletedEventHandler(ByVal sender As Object, ByVal e As GPDCINNewCompletedEventArgs)
    Public Delegate Sub GPDCOUTEditCompletedEventHandler(ByVal sender As Object, ByVal e As GPDCOUTEditCompletedEventArgs)
    Public Delegate Sub GPDCOUTNewCompletedEventHandler(ByVal sender As Object, ByVal e As GPDCOUTNewCompletedEventArgs)
    Public Delegate Sub GreyDeleteIssueCompletedEventHandler(ByVal sender As Object, ByVal e As GreyDeleteIssueCompletedEventArgs)
    Public Delegate Sub GreyFabIssuePrintCompletedEventHandler(ByVal sender As Object, ByVal e As GreyFabIssuePrintCompletedEventArgs)
    Public Delegate Sub GreyFillOrderDtlCompletedEventHandler(ByVal sender As Object, ByVal e As GreyFillOrderDtlCompletedEventArgs)
    Public Delegate Sub GreyIssEditCompletedEventHandler(ByVal sender As Object, ByVal e As GreyIssEditCompletedEventArgs)
    Public Delegate Sub GreyIssueNewCompletedEventHandler(ByVal sender As Object, ByVal e As GreyIssueNewCompletedEventArgs)
    Public Delegate Sub GreyPurRetCompletedEventHandler(ByVal sender As Object, ByVal e As GreyPurRetCompletedEventArgs)
    Public Delegate Sub GrFabricCompletedEventHandler(ByVal sender As Object, ByVal e As GrFabricCompletedEventArgs)
    Public Delegate Sub GrTrimsCompletedEventHandler(ByVal sender As Object, ByVal e As GrTrimsCompletedEventArgs)
    Public Delegate Sub HeaderAndDetail_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As HeaderAndDetail_SaveCompletedEventArgs)
    Public Delegate Sub HourChatRetCompletedEventHandler(ByVal sender As Object, ByVal e As HourChatRetCompletedEventArgs)
    Public Delegate Sub HourwiseComProdRetCompletedEventHandler(ByVal sender As Object, ByVal e As HourwiseComProdRetCompletedEventArgs)
    Public Delegate Sub HourwiseProdRetCompletedEventHandler(ByVal sender As Object, ByVal e As HourwiseProdRetCompletedEventArgs)
    Public Delegate Sub ImageIdSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ImageIdSaveCompletedEventArgs)
    Public Delegate Sub ImagePrintCompletedEventHandler(ByVal sender As Object, ByVal e As ImagePrintCompletedEventArgs)
    Public Delegate Sub ImageRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As ImageRetriveCompletedEventArgs)
    Public Delegate Sub ImageSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ImageSaveCompletedEventArgs)
    Public Delegate Sub InsertCriticalPathCompletedEventHandler(ByVal sender As Object, ByVal e As InsertCriticalPathCompletedEventArgs)
    Public Delegate Sub InsertWIPCompletedEventHandler(ByVal sender As Object, ByVal e As InsertWIPCompletedEventArgs)
    Public Delegate Sub InspectionCertificateOrderNoPrintCompletedEventHandler(ByVal sender As Object, ByVal e As InspectionCertificateOrderNoPrintCompletedEventArgs)
    Public Delegate Sub InspectionCertificatePrintCompletedEventHandler(ByVal sender As Object, ByVal e As InspectionCertificatePrintCompletedEventArgs)
    Public Delegate Sub InspectionCertificateStyleNoPrintCompletedEventHandler(ByVal sender As Object, ByVal e As InspectionCertificateStyleNoPrintCompletedEventArgs)
    Public Delegate Sub InspectionCreationRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As InspectionCreationRetriveCompletedEventArgs)
    Public Delegate Sub InspectionSaveCompletedEventHandler(ByVal sender As Object, ByVal e As InspectionSaveCompletedEventArgs)
    Public Delegate Sub InstRetCompletedEventHandler(ByVal sender As Object, ByVal e As InstRetCompletedEventArgs)
    Public Delegate Sub InstSaveCompletedEventHandler(ByVal sender As Object, ByVal e As InstSaveCompletedEventArgs)
    Public Delegate Sub IPOQTYCompletedEventHandler(ByVal sender As Object, ByVal e As IPOQTYCompletedEventArgs)
    Public Delegate Sub JobCompSaveCompletedEventHandler(ByVal sender As Object, ByVal e As JobCompSaveCompletedEventArgs)
    Public Delegate Sub JobSaveCompletedEventHandler(ByVal sender As Object, ByVal e As JobSaveCompletedEventArgs)
    Public Delegate Sub KAlertMessageSendCompletedEventHandler(ByVal sender As Object, ByVal e As KAlertMessageSendCompletedEventArgs)
    Public Delegate Sub KBomIssDelCompletedEventHandler(ByVal sender As Object, ByVal e As KBomIssDelCompletedEventArgs)
    Public Delegate Sub kBomIssEditCompletedEventHandler(ByVal sender As Object, ByVal e As kBomIssEditCompletedEventArgs)
    Public Delegate Sub kBomISsNewCompletedEventHandler(ByVal sender As Object, ByVal e As kBomISsNewCompletedEventArgs)
    Public Delegate Sub KBomRecDelCompletedEventHandler(ByVal sender As Object, ByVal e As KBomRecDelCompletedEventArgs)
    Public Delegate Sub kBomRecEditCompletedEventHandler(ByVal sender As Object, ByVal e As kBomRecEditCompletedEventArgs)
    Public Delegate Sub kBomRecNewCompletedEventHandler(ByVal sender As Object, ByVal e As kBomRecNewCompletedEventArgs)
    Public Delegate Sub KBudgetRateCompletedEventHandler(ByVal sender As Object, ByVal e As KBudgetRateCompletedEventArgs)
    Public Delegate Sub KBudgetSaveCompletedEventHandler(ByVal sender As Object, ByVal e As KBudgetSaveCompletedEventArgs)
    Public Delegate Sub KCostPhotoRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As KCostPhotoRetrieveCompletedEventArgs)
    Public Delegate Sub KCritPathPhotoRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As KCritPathPhotoRetrieveCompletedEventArgs)
    Public Delegate Sub kEnquirySaveCompletedEventHandler(ByVal sender As Object, ByVal e As kEnquirySaveCompletedEventArgs)
    Public Delegate Sub kFabBILLSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kFabBILLSaveCompletedEventArgs)
    Public Delegate Sub kFabIssSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kFabIssSaveCompletedEventArgs)
    Public Delegate Sub kFabPurSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kFabPurSaveCompletedEventArgs)
    Public Delegate Sub kFabQcSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kFabQcSaveCompletedEventArgs)
    Public Delegate Sub kFabRecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kFabRecSaveCompletedEventArgs)
    Public Delegate Sub kFabRetSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kFabRetSaveCompletedEventArgs)
    Public Delegate Sub kGenPurSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kGenPurSaveCompletedEventArgs)
    Public Delegate Sub kGreyPurSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kGreyPurSaveCompletedEventArgs)
    Public Delegate Sub kJFabRecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kJFabRecSaveCompletedEventArgs)
    Public Delegate Sub kJobSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kJobSaveCompletedEventArgs)
    Public Delegate Sub kJTrimRecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kJTrimRecSaveCompletedEventArgs)
    Public Delegate Sub kMemoSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kMemoSaveCompletedEventArgs)
    Public Delegate Sub KnitCostingDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As KnitCostingDeleteCompletedEventArgs)
    Public Delegate Sub KnitCostRetCompletedEventHandler(ByVal sender As Object, ByVal e As KnitCostRetCompletedEventArgs)
    Public Delegate Sub kOthPurSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kOthPurSaveCompletedEventArgs)
    Public Delegate Sub kOthRecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kOthRecSaveCompletedEventArgs)
    Public Delegate Sub kOthRecSave1CompletedEventHandler(ByVal sender As Object, ByVal e As kOthRecSave1CompletedEventArgs)
    Public Delegate Sub KPCostSaveCompletedEventHandler(ByVal sender As Object, ByVal e As KPCostSaveCompletedEventArgs)
    Public Delegate Sub kProcBILLSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kProcBILLSaveCompletedEventArgs)
    Public Delegate Sub KRateRetCompletedEventHandler(ByVal sender As Object, ByVal e As KRateRetCompletedEventArgs)
    Public Delegate Sub kSampleCutSlipSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kSampleCutSlipSaveCompletedEventArgs)
    Public Delegate Sub kSampleDispatchSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kSampleDispatchSaveCompletedEventArgs)
    Public Delegate Sub KSamplePhotoRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As KSamplePhotoRetrieveCompletedEventArgs)
    Public Delegate Sub kSampleSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kSampleSaveCompletedEventArgs)
    Public Delegate Sub kSampleSizeSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kSampleSizeSaveCompletedEventArgs)
    Public Delegate Sub KShipEditCompletedEventHandler(ByVal sender As Object, ByVal e As KShipEditCompletedEventArgs)
    Public Delegate Sub kShipmentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kShipmentSaveCompletedEventArgs)
    Public Delegate Sub kTDSHEADSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kTDSHEADSaveCompletedEventArgs)
    Public Delegate Sub kTrimBILLSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kTrimBILLSaveCompletedEventArgs)
    Public Delegate Sub KTrimGenPurRetCompletedEventHandler(ByVal sender As Object, ByVal e As KTrimGenPurRetCompletedEventArgs)
    Public Delegate Sub KTrimGreyPurSaveCompletedEventHandler(ByVal sender As Object, ByVal e As KTrimGreyPurSaveCompletedEventArgs)
    Public Delegate Sub KTrimProcCombRetCompletedEventHandler(ByVal sender As Object, ByVal e As KTrimProcCombRetCompletedEventArgs)
    Public Delegate Sub KTrimProcRetCompletedEventHandler(ByVal sender As Object, ByVal e As KTrimProcRetCompletedEventArgs)
    Public Delegate Sub kTrimQcSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kTrimQcSaveCompletedEventArgs)
    Public Delegate Sub kTrimRecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kTrimRecSaveCompletedEventArgs)
    Public Delegate Sub kTrimRetSaveCompletedEventHandler(ByVal sender As Object, ByVal e As kTrimRetSaveCompletedEventArgs)
    Public Delegate Sub LCAmendmentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As LCAmendmentSaveCompletedEventArgs)
    Public Delegate Sub LCAmendRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As LCAmendRetriveCompletedEventArgs)
    Public Delegate Sub LCEntryRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As LCEntryRetriveCompletedEventArgs)
    Public Delegate Sub LCEntrySaveCompletedEventHandler(ByVal sender As Object, ByVal e As LCEntrySaveCompletedEventArgs)
    Public Delegate Sub LCMasterDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As LCMasterDeleteCompletedEventArgs)
    Public Delegate Sub LCMasterRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As LCMasterRetriveCompletedEventArgs)
    Public Delegate Sub LCRequestOrderPrintCompletedEventHandler(ByVal sender As Object, ByVal e As LCRequestOrderPrintCompletedEventArgs)
    Public Delegate Sub LCRequestPrintCompletedEventHandler(ByVal sender As Object, ByVal e As LCRequestPrintCompletedEventArgs)
    Public Delegate Sub LCRequestRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As LCRequestRetriveCompletedEventArgs)
    Public Delegate Sub LCRequestSaveCompletedEventHandler(ByVal sender As Object, ByVal e As LCRequestSaveCompletedEventArgs)
    Public Delegate Sub LineStatusRetCompletedEventHandler(ByVal sender As Object, ByVal e As LineStatusRetCompletedEventArgs)
    Public Delegate Sub LoadCompCompletedEventHandler(ByVal sender As Object, ByVal e As LoadCompCompletedEventArgs)
    Public Delegate Sub LoginRetCompletedEventHandler(ByVal sender As Object, ByVal e As LoginRetCompletedEventArgs)
    Public Delegate Sub Logistics_LCRequestRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As Logistics_LCRequestRetriveCompletedEventArgs)
    Public Delegate Sub LOTSaveCompletedEventHandler(ByVal sender As Object, ByVal e As LOTSaveCompletedEventArgs)
    Public Delegate Sub MachDCINSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MachDCINSaveCompletedEventArgs)
    Public Delegate Sub MachDCOutSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MachDCOutSaveCompletedEventArgs)
    Public Delegate Sub MachineDtlRetCompletedEventHandler(ByVal sender As Object, ByVal e As MachineDtlRetCompletedEventArgs)
    Public Delegate Sub MachineMasterSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MachineMasterSaveCompletedEventArgs)
    Public Delegate Sub MachineServiceSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MachineServiceSaveCompletedEventArgs)
    Public Delegate Sub MachineTypeSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MachineTypeSaveCompletedEventArgs)
    Public Delegate Sub MasterSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MasterSaveCompletedEventArgs)
    Public Delegate Sub MDiarySaveCompletedEventHandler(ByVal sender As Object, ByVal e As MDiarySaveCompletedEventArgs)
    Public Delegate Sub MeasurementRetCompletedEventHandler(ByVal sender As Object, ByVal e As MeasurementRetCompletedEventArgs)
    Public Delegate Sub MeasurementSaveCompletedEventHandler(ByVal sender As Object, ByVal e As MeasurementSaveCompletedEventArgs)
    Public Delegate Sub MoveMachinesCompletedEventHandler(ByVal sender As Object, ByVal e As MoveMachinesCompletedEventArgs)
    Public Delegate Sub MTrimSpecSavenewCompletedEventHandler(ByVal sender As Object, ByVal e As MTrimSpecSavenewCompletedEventArgs)
    Public Delegate Sub MultiFabQcEditCompletedEventHandler(ByVal sender As Object, ByVal e As MultiFabQcEditCompletedEventArgs)
    Public Delegate Sub MultiFabQcNewCompletedEventHandler(ByVal sender As Object, ByVal e As MultiFabQcNewCompletedEventArgs)
    Public Delegate Sub MultiFabRetEditCompletedEventHandler(ByVal sender As Object, ByVal e As MultiFabRetEditCompletedEventArgs)
    Public Delegate Sub MultiFabReturnEditCompletedEventHandler(ByVal sender As Object, ByVal e As MultiFabReturnEditCompletedEventArgs)
    Public Delegate Sub MultiFabReturnNewCompletedEventHandler(ByVal sender As Object, ByVal e As MultiFabReturnNewCompletedEventArgs)
    Public Delegate Sub MultiPOFabGenQcPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOFabGenQcPrintCompletedEventArgs)
    Public Delegate Sub MultiPOFabGenQcPrintTakkaCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOFabGenQcPrintTakkaCompletedEventArgs)
    Public Delegate Sub MultiPOFabGenRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOFabGenRecPrintCompletedEventArgs)
    Public Delegate Sub MultiPOFabGenReturnPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOFabGenReturnPrintCompletedEventArgs)
    Public Delegate Sub MultiPOFabRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOFabRecPrintCompletedEventArgs)
    Public Delegate Sub MultiPOFabRegQcPrintTakkaCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOFabRegQcPrintTakkaCompletedEventArgs)
    Public Delegate Sub MultiPOFabRetPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOFabRetPrintCompletedEventArgs)
    Public Delegate Sub MultiPOTrimGenReturnPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOTrimGenReturnPrintCompletedEventArgs)
    Public Delegate Sub MultiPOTrimRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOTrimRecPrintCompletedEventArgs)
    Public Delegate Sub MultiPOTRimRetPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiPOTRimRetPrintCompletedEventArgs)
    Public Delegate Sub MultiQCFabRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiQCFabRecPrintCompletedEventArgs)
    Public Delegate Sub MultiQCTrimRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As MultiQCTrimRecPrintCompletedEventArgs)
    Public Delegate Sub MultiTrimQcEditCompletedEventHandler(ByVal sender As Object, ByVal e As MultiTrimQcEditCompletedEventArgs)
    Public Delegate Sub MultiTrimQcNewCompletedEventHandler(ByVal sender As Object, ByVal e As MultiTrimQcNewCompletedEventArgs)
    Public Delegate Sub MultiTrimRecEditCompletedEventHandler(ByVal sender As Object, ByVal e As MultiTrimRecEditCompletedEventArgs)
    Public Delegate Sub MultiTrimRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As MultiTrimRetNewCompletedEventArgs)
    Public Delegate Sub MultiTrimReturnEditCompletedEventHandler(ByVal sender As Object, ByVal e As MultiTrimReturnEditCompletedEventArgs)
    Public Delegate Sub NewDailyProdDelCompletedEventHandler(ByVal sender As Object, ByVal e As NewDailyProdDelCompletedEventArgs)
    Public Delegate Sub NewDailyProdSaveCompletedEventHandler(ByVal sender As Object, ByVal e As NewDailyProdSaveCompletedEventArgs)
    Public Delegate Sub OCRPrintCompletedEventHandler(ByVal sender As Object, ByVal e As OCRPrintCompletedEventArgs)
    Public Delegate Sub OperationSaveCompletedEventHandler(ByVal sender As Object, ByVal e As OperationSaveCompletedEventArgs)
    Public Delegate Sub OptrDtlRetCompletedEventHandler(ByVal sender As Object, ByVal e As OptrDtlRetCompletedEventArgs)
    Public Delegate Sub OptrPerformRetCompletedEventHandler(ByVal sender As Object, ByVal e As OptrPerformRetCompletedEventArgs)
    Public Delegate Sub OrderFinishedCompletedEventHandler(ByVal sender As Object, ByVal e As OrderFinishedCompletedEventArgs)
    Public Delegate Sub OrderReconsEditCompletedEventHandler(ByVal sender As Object, ByVal e As OrderReconsEditCompletedEventArgs)
    Public Delegate Sub OrderReconsSaveCompletedEventHandler(ByVal sender As Object, ByVal e As OrderReconsSaveCompletedEventArgs)
    Public Delegate Sub OrderSheetCompletedEventHandler(ByVal sender As Object, ByVal e As OrderSheetCompletedEventArgs)
    Public Delegate Sub OrderSheetCntryCompletedEventHandler(ByVal sender As Object, ByVal e As OrderSheetCntryCompletedEventArgs)
    Public Delegate Sub OrderSheetPrintingCompletedEventHandler(ByVal sender As Object, ByVal e As OrderSheetPrintingCompletedEventArgs)
    Public Delegate Sub OrderSheetReteriveForPrintCompletedEventHandler(ByVal sender As Object, ByVal e As OrderSheetReteriveForPrintCompletedEventArgs)
    Public Delegate Sub OrderSlnoInsertCompletedEventHandler(ByVal sender As Object, ByVal e As OrderSlnoInsertCompletedEventArgs)
    Public Delegate Sub OrderTranferCompletedEventHandler(ByVal sender As Object, ByVal e As OrderTranferCompletedEventArgs)
    Public Delegate Sub OthPurPrintCompletedEventHandler(ByVal sender As Object, ByVal e As OthPurPrintCompletedEventArgs)
    Public Delegate Sub OthPurRetCompletedEventHandler(ByVal sender As Object, ByVal e As OthPurRetCompletedEventArgs)
    Public Delegate Sub OthRetEditCompletedEventHandler(ByVal sender As Object, ByVal e As OthRetEditCompletedEventArgs)
    Public Delegate Sub OthRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As OthRetNewCompletedEventArgs)
    Public Delegate Sub PartMasterSaveCompletedEventHandler(ByVal sender As Object, ByVal e As PartMasterSaveCompletedEventArgs)
    Public Delegate Sub PatternRetCompletedEventHandler(ByVal sender As Object, ByVal e As PatternRetCompletedEventArgs)
    Public Delegate Sub PatternSaveCompletedEventHandler(ByVal sender As Object, ByVal e As PatternSaveCompletedEventArgs)
    Public Delegate Sub PayHolidayDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As PayHolidayDeleteCompletedEventArgs)
    Public Delegate Sub PayHolidaySaveCompletedEventHandler(ByVal sender As Object, ByVal e As PayHolidaySaveCompletedEventArgs)
    Public Delegate Sub PDCINEditCompletedEventHandler(ByVal sender As Object, ByVal e As PDCINEditCompletedEventArgs)
    Public Delegate Sub PDCINNewCompletedEventHandler(ByVal sender As Object, ByVal e As PDCINNewCompletedEventArgs)
    Public Delegate Sub PDCOUTEditCompletedEventHandler(ByVal sender As Object, ByVal e As PDCOUTEditCompletedEventArgs)
    Public Delegate Sub PDCOUTNewCompletedEventHandler(ByVal sender As Object, ByVal e As PDCOUTNewCompletedEventArgs)
    Public Delegate Sub PhotoRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As PhotoRetriveCompletedEventArgs)
    Public Delegate Sub PITermsPrintCompletedEventHandler(ByVal sender As Object, ByVal e As PITermsPrintCompletedEventArgs)
    Public Delegate Sub PostAcutalPoPlacedCompletedEventHandler(ByVal sender As Object, ByVal e As PostAcutalPoPlacedCompletedEventArgs)
    Public Delegate Sub PostShipmentRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As PostShipmentRetriveCompletedEventArgs)
    Public Delegate Sub PostShipmentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As PostShipmentSaveCompletedEventArgs)
    Public Delegate Sub PoTaxDetRetCompletedEventHandler(ByVal sender As Object, ByVal e As PoTaxDetRetCompletedEventArgs)
    Public Delegate Sub PoTaxFabricRetCompletedEventHandler(ByVal sender As Object, ByVal e As PoTaxFabricRetCompletedEventArgs)
    Public Delegate Sub PoTaxProcessRetCompletedEventHandler(ByVal sender As Object, ByVal e As PoTaxProcessRetCompletedEventArgs)
    Public Delegate Sub PreCostAmendCompletedEventHandler(ByVal sender As Object, ByVal e As PreCostAmendCompletedEventArgs)
    Public Delegate Sub PreCostingPrintingCompletedEventHandler(ByVal sender As Object, ByVal e As PreCostingPrintingCompletedEventArgs)
    Public Delegate Sub PreCostingRetCompletedEventHandler(ByVal sender As Object, ByVal e As PreCostingRetCompletedEventArgs)
    Public Delegate Sub PreCostingSummaryRetCompletedEventHandler(ByVal sender As Object, ByVal e As PreCostingSummaryRetCompletedEventArgs)
    Public Delegate Sub PrevRateCompletedEventHandler(ByVal sender As Object, ByVal e As PrevRateCompletedEventArgs)
    Public Delegate Sub PrintDcInCompletedEventHandler(ByVal sender As Object, ByVal e As PrintDcInCompletedEventArgs)
    Public Delegate Sub PrintDcOUtCompletedEventHandler(ByVal sender As Object, ByVal e As PrintDcOUtCompletedEventArgs)
    Public Delegate Sub ProcBillPassEditCompletedEventHandler(ByVal sender As Object, ByVal e As ProcBillPassEditCompletedEventArgs)
    Public Delegate Sub ProcBillPassNewCompletedEventHandler(ByVal sender As Object, ByVal e As ProcBillPassNewCompletedEventArgs)
    Public Delegate Sub ProcDCInSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProcDCInSaveCompletedEventArgs)
    Public Delegate Sub ProcDCOutSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProcDCOutSaveCompletedEventArgs)
    Public Delegate Sub ProcessAssignDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessAssignDeleteCompletedEventArgs)
    Public Delegate Sub ProcessAssignRetCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessAssignRetCompletedEventArgs)
    Public Delegate Sub ProcessAssignSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessAssignSaveCompletedEventArgs)
    Public Delegate Sub ProcessDescRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessDescRetrieveCompletedEventArgs)
    Public Delegate Sub ProcessEditCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessEditCompletedEventArgs)
    ''' <summary>
    ''' This pairs with ProcessMstSaveCompletedEventArgs below, whose Result converts the first
    ''' returned value to a String.
    ''' </summary>
    Public Delegate Sub ProcessMstSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessMstSaveCompletedEventArgs)
    Public Delegate Sub ProcessNewCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessNewCompletedEventArgs)
    Public Delegate Sub ProcessPOSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessPOSaveCompletedEventArgs)
    Public Delegate Sub ProcessSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessSaveCompletedEventArgs)
    Public Delegate Sub ProcessUpdateCloseCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessUpdateCloseCompletedEventArgs)
    Public Delegate Sub ProcRetCompletedEventHandler(ByVal sender As Object, ByVal e As ProcRetCompletedEventArgs)
    Public Delegate Sub ProdDCInSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProdDCInSaveCompletedEventArgs)
    Public Delegate Sub ProdDCOutSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProdDCOutSaveCompletedEventArgs)
    Public Delegate Sub ProdProcessRetCompletedEventHandler(ByVal sender As Object, ByVal e As ProdProcessRetCompletedEventArgs)
    Public Delegate Sub ProdProcessSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProdProcessSaveCompletedEventArgs)
    Public Delegate Sub ProdProcessSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As ProdProcessSummaryCompletedEventArgs)
    Public Delegate Sub ProformaDetailPrintCompletedEventHandler(ByVal sender As Object, ByVal e As ProformaDetailPrintCompletedEventArgs)
    Public Delegate Sub ProformaHeaderPrintCompletedEventHandler(ByVal sender As Object, ByVal e As ProformaHeaderPrintCompletedEventArgs)
    Public Delegate Sub ProformaSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ProformaSaveCompletedEventArgs)
    Public Delegate Sub PropFabricSpecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As PropFabricSpecSaveCompletedEventArgs)
    Public Delegate Sub Purchase_DeleteCompletedEventHandler(ByVal sender As Object, ByVal e As Purchase_DeleteCompletedEventArgs)
    Public Delegate Sub Purchase_RetCompletedEventHandler(ByVal sender As Object, ByVal e As Purchase_RetCompletedEventArgs)
    Public Delegate Sub PurPlanDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As PurPlanDeleteCompletedEventArgs)
    Public Delegate Sub PurPlanFabRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As PurPlanFabRetriveCompletedEventArgs)
    Public Delegate Sub PurPlanFabRptRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As PurPlanFabRptRetriveCompletedEventArgs)
    Public Delegate Sub PurPlanSaveCompletedEventHandler(ByVal sender As Object, ByVal e As PurPlanSaveCompletedEventArgs)
    Public Delegate Sub PurPlanTrimRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As PurPlanTrimRetriveCompletedEventArgs)
    Public Delegate Sub PurPlanTrimRptRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As PurPlanTrimRptRetriveCompletedEventArgs)
    ''' <summary>
    ''' This pairs with PurTCCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub PurTCCompletedEventHandler(ByVal sender As Object, ByVal e As PurTCCompletedEventArgs)
    Public Delegate Sub PurUpdCompletedEventHandler(ByVal sender As Object, ByVal e As PurUpdCompletedEventArgs)
    Public Delegate Sub rAssortmentInsertCompletedEventHandler(ByVal sender As Object, ByVal e As rAssortmentInsertCompletedEventArgs)
    Public Delegate Sub rBuyerDetCompletedEventHandler(ByVal sender As Object, ByVal e As rBuyerDetCompletedEventArgs)
    Public Delegate Sub rBuyerMstDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As rBuyerMstDeleteCompletedEventArgs)
    Public Delegate Sub rBuyerSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rBuyerSaveCompletedEventArgs)
    Public Delegate Sub rCatDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As rCatDeleteCompletedEventArgs)
    Public Delegate Sub rCatSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rCatSaveCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rCompanyDetCompletedEventArgs below, which returns an XmlNode. The two
    ''' rCompany delegates after it return Strings instead.
    ''' </summary>
    Public Delegate Sub rCompanyDetCompletedEventHandler(ByVal sender As Object, ByVal e As rCompanyDetCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rCompanyMstDeleteCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rCompanyMstDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As rCompanyMstDeleteCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rCompanySaveCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rCompanySaveCompletedEventHandler(ByVal sender As Object, ByVal e As rCompanySaveCompletedEventArgs)
    Public Delegate Sub rComponentDelCompletedEventHandler(ByVal sender As Object, ByVal e As rComponentDelCompletedEventArgs)
    Public Delegate Sub rComponentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rComponentSaveCompletedEventArgs)
    Public Delegate Sub rContentDelCompletedEventHandler(ByVal sender As Object, ByVal e As rContentDelCompletedEventArgs)
    Public Delegate Sub rContentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rContentSaveCompletedEventArgs)
    Public Delegate Sub rCountDelCompletedEventHandler(ByVal sender As Object, ByVal e As rCountDelCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rCountryDeleteCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rCountryDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As rCountryDeleteCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rCountrySaveCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rCountrySaveCompletedEventHandler(ByVal sender As Object, ByVal e As rCountrySaveCompletedEventArgs)
    Public Delegate Sub rCountSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rCountSaveCompletedEventArgs)
    Public Delegate Sub rDivisionDelCompletedEventHandler(ByVal sender As Object, ByVal e As rDivisionDelCompletedEventArgs)
    Public Delegate Sub rDivisionSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rDivisionSaveCompletedEventArgs)
    Public Delegate Sub ReadFileCompletedEventHandler(ByVal sender As Object, ByVal e As ReadFileCompletedEventArgs)
    Public Delegate Sub RecUpdCompletedEventHandler(ByVal sender As Object, ByVal e As RecUpdCompletedEventArgs)
    Public Delegate Sub RegenerateBOMCompletedEventHandler(ByVal sender As Object, ByVal e As RegenerateBOMCompletedEventArgs)
    Public Delegate Sub RegenerateOrderCompletedEventHandler(ByVal sender As Object, ByVal e As RegenerateOrderCompletedEventArgs)
    Public Delegate Sub RemoteQueryCompletedEventHandler(ByVal sender As Object, ByVal e As RemoteQueryCompletedEventArgs)
    Public Delegate Sub RepBuyerLogMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepBuyerLogMstCompletedEventArgs)
    Public Delegate Sub RepBuyerLogMst_MultiCompletedEventHandler(ByVal sender As Object, ByVal e As RepBuyerLogMst_MultiCompletedEventArgs)
    Public Delegate Sub RepBuyerMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepBuyerMstCompletedEventArgs)
    Public Delegate Sub RepColorMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepColorMstCompletedEventArgs)
    Public Delegate Sub RepCommonMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepCommonMstCompletedEventArgs)
    Public Delegate Sub RepCompanyMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepCompanyMstCompletedEventArgs)
    Public Delegate Sub RepComponentMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepComponentMstCompletedEventArgs)
    Public Delegate Sub RepContentMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepContentMstCompletedEventArgs)
    Public Delegate Sub RepCountMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepCountMstCompletedEventArgs)
    Public Delegate Sub RepCountryMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepCountryMstCompletedEventArgs)
    Public Delegate Sub RepCustomCompletedEventHandler(ByVal sender As Object, ByVal e As RepCustomCompletedEventArgs)
    Public Delegate Sub RepCustomSaveCompletedEventHandler(ByVal sender As Object, ByVal e As RepCustomSaveCompletedEventArgs)
    Public Delegate Sub RepFabricMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepFabricMstCompletedEventArgs)
    Public Delegate Sub RepGarmentMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepGarmentMstCompletedEventArgs)
    Public Delegate Sub RepGenMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepGenMstCompletedEventArgs)
    Public Delegate Sub RepSeasonMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepSeasonMstCompletedEventArgs)
    Public Delegate Sub RepTaxMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepTaxMstCompletedEventArgs)
    Public Delegate Sub RepTrackMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepTrackMstCompletedEventArgs)
    Public Delegate Sub RepTrimMstCompletedEventHandler(ByVal sender As Object, ByVal e As RepTrimMstCompletedEventArgs)
    Public Delegate Sub RestoreMeCompletedEventHandler(ByVal sender As Object, ByVal e As RestoreMeCompletedEventArgs)
    Public Delegate Sub RetDcInCompletedEventHandler(ByVal sender As Object, ByVal e As RetDcInCompletedEventArgs)
    Public Delegate Sub RetDcOutCompletedEventHandler(ByVal sender As Object, ByVal e As RetDcOutCompletedEventArgs)
    Public Delegate Sub RetDcOutToINCompletedEventHandler(ByVal sender As Object, ByVal e As RetDcOutToINCompletedEventArgs)
    Public Delegate Sub RETLOTCompletedEventHandler(ByVal sender As Object, ByVal e As RETLOTCompletedEventArgs)
    Public Delegate Sub RetParameterDtlCompletedEventHandler(ByVal sender As Object, ByVal e As RetParameterDtlCompletedEventArgs)
    Public Delegate Sub RetParametersCompletedEventHandler(ByVal sender As Object, ByVal e As RetParametersCompletedEventArgs)
    Public Delegate Sub RetrieveProcessNameCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveProcessNameCompletedEventArgs)
    Public Delegate Sub RetriveAgainstLCNOCompletedEventHandler(ByVal sender As Object, ByVal e As RetriveAgainstLCNOCompletedEventArgs)
    Public Delegate Sub RetriveAllImageCompletedEventHandler(ByVal sender As Object, ByVal e As RetriveAllImageCompletedEventArgs)
    Public Delegate Sub RetriveAllSampleImageCompletedEventHandler(ByVal sender As Object, ByVal e As RetriveAllSampleImageCompletedEventArgs)
    Public Delegate Sub RetTrimGeneralIssueCompletedEventHandler(ByVal sender As Object, ByVal e As RetTrimGeneralIssueCompletedEventArgs)
    Public Delegate Sub RetTrimIssueCompletedEventHandler(ByVal sender As Object, ByVal e As RetTrimIssueCompletedEventArgs)
    Public Delegate Sub ReturnConStringCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnConStringCompletedEventArgs)
    Public Delegate Sub ReturnDatasetFromProcedureCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnDatasetFromProcedureCompletedEventArgs)
    Public Delegate Sub ReturnDatasetFromQueryCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnDatasetFromQueryCompletedEventArgs)
    Public Delegate Sub rFabSpecDelCompletedEventHandler(ByVal sender As Object, ByVal e As rFabSpecDelCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rGarmentDelCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rGarmentDelCompletedEventHandler(ByVal sender As Object, ByVal e As rGarmentDelCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rGarmentSaveCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rGarmentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rGarmentSaveCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rGeneralDetCompletedEventArgs below, which returns an XmlNode. The
    ''' rGeneralMstDelete and rGenMstSave delegates that follow return Strings.
    ''' </summary>
    Public Delegate Sub rGeneralDetCompletedEventHandler(ByVal sender As Object, ByVal e As rGeneralDetCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rGeneralMstDeleteCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rGeneralMstDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As rGeneralMstDeleteCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rGenMstSaveCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub rGenMstSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rGenMstSaveCompletedEventArgs)
    Public Delegate Sub rPurProcessLoadCompletedEventHandler(ByVal sender As Object, ByVal e As rPurProcessLoadCompletedEventArgs)
    Public Delegate Sub rSampleTypeDelCompletedEventHandler(ByVal sender As Object, ByVal e As rSampleTypeDelCompletedEventArgs)
    Public Delegate Sub rSampleTypeSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rSampleTypeSaveCompletedEventArgs)
    Public Delegate Sub RSaveBankAssignCompletedEventHandler(ByVal sender As Object, ByVal e As RSaveBankAssignCompletedEventArgs)
    ''' <summary>
    ''' This pairs with RSaveRegAndVATCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub RSaveRegAndVATCompletedEventHandler(ByVal sender As Object, ByVal e As RSaveRegAndVATCompletedEventArgs)
    Public Delegate Sub rSeasonDelCompletedEventHandler(ByVal sender As Object, ByVal e As rSeasonDelCompletedEventArgs)
    Public Delegate Sub rSeasonSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rSeasonSaveCompletedEventArgs)
    Public Delegate Sub rStylishDelCompletedEventHandler(ByVal sender As Object, ByVal e As rStylishDelCompletedEventArgs)
    Public Delegate Sub rStylishSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rStylishSaveCompletedEventArgs)
    Public Delegate Sub rTrackDelCompletedEventHandler(ByVal sender As Object, ByVal e As rTrackDelCompletedEventArgs)
    Public Delegate Sub rTrackSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rTrackSaveCompletedEventArgs)
    Public Delegate Sub rTrimSpecDelCompletedEventHandler(ByVal sender As Object, ByVal e As rTrimSpecDelCompletedEventArgs)
    Public Delegate Sub rTypeDelCompletedEventHandler(ByVal sender As Object, ByVal e As rTypeDelCompletedEventArgs)
    Public Delegate Sub rTypeSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rTypeSaveCompletedEventArgs)
    Public Delegate Sub rUOMConvDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As rUOMConvDeleteCompletedEventArgs)
    Public Delegate Sub rUOMConvSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rUOMConvSaveCompletedEventArgs)
    Public Delegate Sub rUOMDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As rUOMDeleteCompletedEventArgs)
    Public Delegate Sub rUOMSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rUOMSaveCompletedEventArgs)
    ''' <summary>
    ''' This pairs with rUserSaveCompletedEventArgs below, so e.Result is a String. UserRet, further
    ''' down, returns an XmlNode instead.
    ''' </summary>
    Public Delegate Sub rUserSaveCompletedEventHandler(ByVal sender As Object, ByVal e As rUserSaveCompletedEventArgs)
    Public Delegate Sub SalesSaveCompletedEventHandler(ByVal sender As Object, ByVal e As SalesSaveCompletedEventArgs)
    Public Delegate Sub SampleCrystalPrintCompletedEventHandler(ByVal sender As Object, ByVal e As SampleCrystalPrintCompletedEventArgs)
    Public Delegate Sub SampleCutSlipTranRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As SampleCutSlipTranRetrieveCompletedEventArgs)
    Public Delegate Sub SampleDispatchTranRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As SampleDispatchTranRetrieveCompletedEventArgs)
    Public Delegate Sub SampleImageSaveCompletedEventHandler(ByVal sender As Object, ByVal e As SampleImageSaveCompletedEventArgs)
    Public Delegate Sub SampleRetCompletedEventHandler(ByVal sender As Object, ByVal e As SampleRetCompletedEventArgs)
    Public Delegate Sub SampleTranRetCompletedEventHandler(ByVal sender As Object, ByVal e As SampleTranRetCompletedEventArgs)
    Public Delegate Sub SampleTranRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As SampleTranRetrieveCompletedEventArgs)
    Public Delegate Sub SamplingPhotoRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As SamplingPhotoRetriveCompletedEventArgs)
    Public Delegate Sub SaveDcInCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDcInCompletedEventArgs)
    Public Delegate Sub SaveDcOutCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDcOutCompletedEventArgs)
    Public Delegate Sub SaveDeleteHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDeleteHistoryCompletedEventArgs)
    Public Delegate Sub SaveDepartmentCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDepartmentCompletedEventArgs)
    Public Delegate Sub SaveDesginationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDesginationCompletedEventArgs)
    Public Delegate Sub SaveGlobalBudgetCompletedEventHandler(ByVal sender As Object, ByVal e As SaveGlobalBudgetCompletedEventArgs)
    Public Delegate Sub SaveHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveHistoryCompletedEventArgs)
    Public Delegate Sub SaveKnitCostingCompletedEventHandler(ByVal sender As Object, ByVal e As SaveKnitCostingCompletedEventArgs)
    Public Delegate Sub SaveParameterDtlCompletedEventHandler(ByVal sender As Object, ByVal e As SaveParameterDtlCompletedEventArgs)
    Public Delegate Sub SaveParametersCompletedEventHandler(ByVal sender As Object, ByVal e As SaveParametersCompletedEventArgs)
    ''' <summary>
    ''' Like CreateXMLFileCompletedEventHandler, this takes the base AsyncCompletedEventArgs, so the
    ''' completion carries no value. A handler can learn only whether the call failed or was
    ''' cancelled, and which UserState it belonged to.
    ''' </summary>
    Public Delegate Sub SaveRestoreCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub SaveSalesCountryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSalesCountryCompletedEventArgs)
    Public Delegate Sub SaveTrackAssignmentCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTrackAssignmentCompletedEventArgs)
    Public Delegate Sub SaveTrimGeneralIssuesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTrimGeneralIssuesCompletedEventArgs)
    Public Delegate Sub SaveTrimOtherIssuesCompletedEventHandler(ByVal sender As Object, ByVal e As SaveTrimOtherIssuesCompletedEventArgs)
    Public Delegate Sub SelBuyerRetCompletedEventHandler(ByVal sender As Object, ByVal e As SelBuyerRetCompletedEventArgs)
    Public Delegate Sub SelectGblBudgetDtlCompletedEventHandler(ByVal sender As Object, ByVal e As SelectGblBudgetDtlCompletedEventArgs)
    Public Delegate Sub SelectGblBudgetHdrCompletedEventHandler(ByVal sender As Object, ByVal e As SelectGblBudgetHdrCompletedEventArgs)
    Public Delegate Sub ServiceDtlRetCompletedEventHandler(ByVal sender As Object, ByVal e As ServiceDtlRetCompletedEventArgs)
    Public Delegate Sub ServiceReqSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ServiceReqSaveCompletedEventArgs)
    Public Delegate Sub SetConfigurationCompletedEventHandler(ByVal sender As Object, ByVal e As SetConfigurationCompletedEventArgs)
    Public Delegate Sub sGetUserRightsCompletedEventHandler(ByVal sender As Object, ByVal e As sGetUserRightsCompletedEventArgs)
    Public Delegate Sub SH_BuyerOrdAmendCompletedEventHandler(ByVal sender As Object, ByVal e As SH_BuyerOrdAmendCompletedEventArgs)
    Public Delegate Sub SH_OtherRecieptPrintCompletedEventHandler(ByVal sender As Object, ByVal e As SH_OtherRecieptPrintCompletedEventArgs)
    Public Delegate Sub SheduleTACompletedEventHandler(ByVal sender As Object, ByVal e As SheduleTACompletedEventArgs)
    Public Delegate Sub SpecRetCompletedEventHandler(ByVal sender As Object, ByVal e As SpecRetCompletedEventArgs)
    Public Delegate Sub sSaveUserRightsCompletedEventHandler(ByVal sender As Object, ByVal e As sSaveUserRightsCompletedEventArgs)
    Public Delegate Sub StartEffSaveCompletedEventHandler(ByVal sender As Object, ByVal e As StartEffSaveCompletedEventArgs)
    Public Delegate Sub StockCheckCompletedEventHandler(ByVal sender As Object, ByVal e As StockCheckCompletedEventArgs)
    Public Delegate Sub SupplierCostNoRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As SupplierCostNoRetrieveCompletedEventArgs)
    Public Delegate Sub SupplierCostPrintRetCompletedEventHandler(ByVal sender As Object, ByVal e As SupplierCostPrintRetCompletedEventArgs)
    Public Delegate Sub SupplierPIPaymentSaveCompletedEventHandler(ByVal sender As Object, ByVal e As SupplierPIPaymentSaveCompletedEventArgs)
    Public Delegate Sub SupplierPISaveCompletedEventHandler(ByVal sender As Object, ByVal e As SupplierPISaveCompletedEventArgs)
    Public Delegate Sub SwatchImageRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As SwatchImageRetriveCompletedEventArgs)
    Public Delegate Sub sysRetCompletedEventHandler(ByVal sender As Object, ByVal e As sysRetCompletedEventArgs)
    Public Delegate Sub TargetSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TargetSaveCompletedEventArgs)
    Public Delegate Sub TargetSaveMoveCompletedEventHandler(ByVal sender As Object, ByVal e As TargetSaveMoveCompletedEventArgs)
    Public Delegate Sub TATemplateRetCompletedEventHandler(ByVal sender As Object, ByVal e As TATemplateRetCompletedEventArgs)
    Public Delegate Sub TATemplateSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TATemplateSaveCompletedEventArgs)
    ''' <summary>
    ''' This pairs with TaxMstDelCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub TaxMstDelCompletedEventHandler(ByVal sender As Object, ByVal e As TaxMstDelCompletedEventArgs)
    ''' <summary>
    ''' This pairs with TaxSaveCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub TaxSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TaxSaveCompletedEventArgs)
    Public Delegate Sub tBuyerOrderDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As tBuyerOrderDeleteCompletedEventArgs)
    Public Delegate Sub tBuyerOrderRetrieveCompletedEventHandler(ByVal sender As Object, ByVal e As tBuyerOrderRetrieveCompletedEventArgs)
    Public Delegate Sub tBuyerOrderSaveCompletedEventHandler(ByVal sender As Object, ByVal e As tBuyerOrderSaveCompletedEventArgs)
    Public Delegate Sub tBuyerOrderSaveV2CompletedEventHandler(ByVal sender As Object, ByVal e As tBuyerOrderSaveV2CompletedEventArgs)
    ''' <summary>
    ''' This pairs with TCRetCompletedEventArgs below, so e.Result is an XmlNode.
    ''' </summary>
    Public Delegate Sub TCRetCompletedEventHandler(ByVal sender As Object, ByVal e As TCRetCompletedEventArgs)
    Public Delegate Sub tDefaultDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As tDefaultDeleteCompletedEventArgs)
    Public Delegate Sub tDefaultDetailCompletedEventHandler(ByVal sender As Object, ByVal e As tDefaultDetailCompletedEventArgs)
    Public Delegate Sub tDefaultDtlRetCompletedEventHandler(ByVal sender As Object, ByVal e As tDefaultDtlRetCompletedEventArgs)
    Public Delegate Sub TestingCompletedEventHandler(ByVal sender As Object, ByVal e As TestingCompletedEventArgs)
    Public Delegate Sub TestMethodCompletedEventHandler(ByVal sender As Object, ByVal e As TestMethodCompletedEventArgs)
    Public Delegate Sub TestSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TestSaveCompletedEventArgs)
    Public Delegate Sub tFabricSpecCompletedEventHandler(ByVal sender As Object, ByVal e As tFabricSpecCompletedEventArgs)
    Public Delegate Sub tFabricSpecFabricIDsFromSampleCompletedEventHandler(ByVal sender As Object, ByVal e As tFabricSpecFabricIDsFromSampleCompletedEventArgs)
    Public Delegate Sub tFabricSpecRetCompletedEventHandler(ByVal sender As Object, ByVal e As tFabricSpecRetCompletedEventArgs)
    Public Delegate Sub tFabSpecDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As tFabSpecDeleteCompletedEventArgs)
    Public Delegate Sub ThreadSaveCompletedEventHandler(ByVal sender As Object, ByVal e As ThreadSaveCompletedEventArgs)
    Public Delegate Sub TimeStudyRetCompletedEventHandler(ByVal sender As Object, ByVal e As TimeStudyRetCompletedEventArgs)
    Public Delegate Sub TimeStudyRet_RptCompletedEventHandler(ByVal sender As Object, ByVal e As TimeStudyRet_RptCompletedEventArgs)
    Public Delegate Sub ToGetAssortQtyCompletedEventHandler(ByVal sender As Object, ByVal e As ToGetAssortQtyCompletedEventArgs)
    Public Delegate Sub ToGetColorSizeDetCompletedEventHandler(ByVal sender As Object, ByVal e As ToGetColorSizeDetCompletedEventArgs)
    Public Delegate Sub ToGetColorSizeProcessCompletedEventHandler(ByVal sender As Object, ByVal e As ToGetColorSizeProcessCompletedEventArgs)
    Public Delegate Sub TorsatraFactoryCostPrintingCompletedEventHandler(ByVal sender As Object, ByVal e As TorsatraFactoryCostPrintingCompletedEventArgs)
    Public Delegate Sub tProcessAssignRetCompletedEventHandler(ByVal sender As Object, ByVal e As tProcessAssignRetCompletedEventArgs)
    Public Delegate Sub tProcessAssignSaveCompletedEventHandler(ByVal sender As Object, ByVal e As tProcessAssignSaveCompletedEventArgs)
    Public Delegate Sub TrimBillPassEditCompletedEventHandler(ByVal sender As Object, ByVal e As TrimBillPassEditCompletedEventArgs)
    Public Delegate Sub TrimBillPassNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimBillPassNewCompletedEventArgs)
    Public Delegate Sub TrimDeleteReturnCompletedEventHandler(ByVal sender As Object, ByVal e As TrimDeleteReturnCompletedEventArgs)
    Public Delegate Sub TrimGreyFillOrderDtlCompletedEventHandler(ByVal sender As Object, ByVal e As TrimGreyFillOrderDtlCompletedEventArgs)
    Public Delegate Sub TrimGreyIssEditCompletedEventHandler(ByVal sender As Object, ByVal e As TrimGreyIssEditCompletedEventArgs)
    Public Delegate Sub TrimGreyIssNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimGreyIssNewCompletedEventArgs)
    Public Delegate Sub TrimGreyIssueSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TrimGreyIssueSaveCompletedEventArgs)
    Public Delegate Sub TrimIssPrintCompletedEventHandler(ByVal sender As Object, ByVal e As TrimIssPrintCompletedEventArgs)
    ''' <summary>
    ''' This pairs with TrimMstRetCompletedEventArgs below, so e.Result is an XmlNode.
    ''' </summary>
    Public Delegate Sub TrimMstRetCompletedEventHandler(ByVal sender As Object, ByVal e As TrimMstRetCompletedEventArgs)
    Public Delegate Sub TrimProcessIssuePrintCompletedEventHandler(ByVal sender As Object, ByVal e As TrimProcessIssuePrintCompletedEventArgs)
    Public Delegate Sub TrimPurchaseCostDetCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseCostDetCompletedEventArgs)
    Public Delegate Sub TrimPurchaseDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseDeleteCompletedEventArgs)
    Public Delegate Sub TrimPurchasePrintCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurchasePrintCompletedEventArgs)
    Public Delegate Sub TrimPurchaseRetCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseRetCompletedEventArgs)
    Public Delegate Sub TrimPurchaseRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseRetNewCompletedEventArgs)
    Public Delegate Sub TrimPurchaseSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseSaveCompletedEventArgs)
    Public Delegate Sub TrimPurchaseSaveNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurchaseSaveNewCompletedEventArgs)
    Public Delegate Sub TrimPurNewRetCompletedEventHandler(ByVal sender As Object, ByVal e As TrimPurNewRetCompletedEventArgs)
    Public Delegate Sub TrimQcEditCompletedEventHandler(ByVal sender As Object, ByVal e As TrimQcEditCompletedEventArgs)
    Public Delegate Sub TrimQcNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimQcNewCompletedEventArgs)
    Public Delegate Sub TrimQcPrintCompletedEventHandler(ByVal sender As Object, ByVal e As TrimQcPrintCompletedEventArgs)
    Public Delegate Sub TrimRecEditCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRecEditCompletedEventArgs)
    Public Delegate Sub TrimRecNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRecNewCompletedEventArgs)
    Public Delegate Sub TrimRecPrintCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRecPrintCompletedEventArgs)
    Public Delegate Sub TrimRegIssueDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRegIssueDeleteCompletedEventArgs)
    Public Delegate Sub TrimRegIssueRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRegIssueRetNewCompletedEventArgs)
    Public Delegate Sub TrimRegIssuesRetCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRegIssuesRetCompletedEventArgs)
    Public Delegate Sub TrimRegSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRegSaveCompletedEventArgs)
    Public Delegate Sub TrimReqPrintingCompletedEventHandler(ByVal sender As Object, ByVal e As TrimReqPrintingCompletedEventArgs)
    Public Delegate Sub TrimRequestCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRequestCompletedEventArgs)
    Public Delegate Sub TrimRequestIPOCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRequestIPOCompletedEventArgs)
    Public Delegate Sub TrimRetNewCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRetNewCompletedEventArgs)
    Public Delegate Sub TrimRetPrintCompletedEventHandler(ByVal sender As Object, ByVal e As TrimRetPrintCompletedEventArgs)
    Public Delegate Sub TrimReturnEditCompletedEventHandler(ByVal sender As Object, ByVal e As TrimReturnEditCompletedEventArgs)
    Public Delegate Sub Trims_HeaderAndDetail_SaveCompletedEventHandler(ByVal sender As Object, ByVal e As Trims_HeaderAndDetail_SaveCompletedEventArgs)
    Public Delegate Sub TrimSpecDelCompletedEventHandler(ByVal sender As Object, ByVal e As TrimSpecDelCompletedEventArgs)
    Public Delegate Sub TrimSpecSaveCompletedEventHandler(ByVal sender As Object, ByVal e As TrimSpecSaveCompletedEventArgs)
    Public Delegate Sub tYarnSpecCompletedEventHandler(ByVal sender As Object, ByVal e As tYarnSpecCompletedEventArgs)
    Public Delegate Sub tYarnSpecDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As tYarnSpecDeleteCompletedEventArgs)
    Public Delegate Sub tYarnSpecRetCompletedEventHandler(ByVal sender As Object, ByVal e As tYarnSpecRetCompletedEventArgs)
    Public Delegate Sub UnitStatusRetCompletedEventHandler(ByVal sender As Object, ByVal e As UnitStatusRetCompletedEventArgs)
    Public Delegate Sub UnitwiseStatusRetCompletedEventHandler(ByVal sender As Object, ByVal e As UnitwiseStatusRetCompletedEventArgs)
    Public Delegate Sub UpdateCloseCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCloseCompletedEventArgs)
    Public Delegate Sub UpdateCriticalPathCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCriticalPathCompletedEventArgs)
    Public Delegate Sub UpdateTaskCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateTaskCompletedEventArgs)
    Public Delegate Sub UpdDtlCompletedEventHandler(ByVal sender As Object, ByVal e As UpdDtlCompletedEventArgs)
    Public Delegate Sub UserPasswordUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As UserPasswordUpdateCompletedEventArgs)
    ''' <summary>
    ''' This pairs with UserRetCompletedEventArgs below, so e.Result is an XmlNode.
    ''' </summary>
    Public Delegate Sub UserRetCompletedEventHandler(ByVal sender As Object, ByVal e As UserRetCompletedEventArgs)
    Public Delegate Sub VehMOvSaveCompletedEventHandler(ByVal sender As Object, ByVal e As VehMOvSaveCompletedEventArgs)
    Public Delegate Sub VFabUnitRetSaveCompletedEventHandler(ByVal sender As Object, ByVal e As VFabUnitRetSaveCompletedEventArgs)
    Public Delegate Sub VGarmentBILLSaveCompletedEventHandler(ByVal sender As Object, ByVal e As VGarmentBILLSaveCompletedEventArgs)
    Public Delegate Sub vGetTATemplatePrintCompletedEventHandler(ByVal sender As Object, ByVal e As vGetTATemplatePrintCompletedEventArgs)
    Public Delegate Sub VImageRetriveCompletedEventHandler(ByVal sender As Object, ByVal e As VImageRetriveCompletedEventArgs)
    Public Delegate Sub VOrderCancellationSaveCompletedEventHandler(ByVal sender As Object, ByVal e As VOrderCancellationSaveCompletedEventArgs)
    Public Delegate Sub VTimeAndStudySaveCompletedEventHandler(ByVal sender As Object, ByVal e As VTimeAndStudySaveCompletedEventArgs)
    Public Delegate Sub VTrimUnitRetSaveCompletedEventHandler(ByVal sender As Object, ByVal e As VTrimUnitRetSaveCompletedEventArgs)
    Public Delegate Sub WorkOrderDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderDeleteCompletedEventArgs)
    Public Delegate Sub WorkOrderDetNewCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderDetNewCompletedEventArgs)
    Public Delegate Sub WorkOrderHdrRetCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderHdrRetCompletedEventArgs)
    Public Delegate Sub WorkOrderPrintCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderPrintCompletedEventArgs)
    Public Delegate Sub WorkOrderRequestCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderRequestCompletedEventArgs)
    Public Delegate Sub WorkOrderRetCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderRetCompletedEventArgs)
    Public Delegate Sub WorkOrderRet_CutSlipCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderRet_CutSlipCompletedEventArgs)
    Public Delegate Sub WorkOrderSaveCompletedEventHandler(ByVal sender As Object, ByVal e As WorkOrderSaveCompletedEventArgs)
    Public Delegate Sub WriteFileCompletedEventHandler(ByVal sender As Object, ByVal e As WriteFileCompletedEventArgs)
    Public Delegate Sub WSavePictureCompletedEventHandler(ByVal sender As Object, ByVal e As WSavePictureCompletedEventArgs)
    ''' <summary>
    ''' This pairs with YarnMstRetCompletedEventArgs below, which returns an XmlNode. YarnMstSave on
    ''' the next line returns a String.
    ''' </summary>
    Public Delegate Sub YarnMstRetCompletedEventHandler(ByVal sender As Object, ByVal e As YarnMstRetCompletedEventArgs)
    ''' <summary>
    ''' This pairs with YarnMstSaveCompletedEventArgs below, so e.Result is a String.
    ''' </summary>
    Public Delegate Sub YarnMstSaveCompletedEventHandler(ByVal sender As Object, ByVal e As YarnMstSaveCompletedEventArgs)
    Public Delegate Sub zBuyerOrderCmntCompletedEventHandler(ByVal sender As Object, ByVal e As zBuyerOrderCmntCompletedEventArgs)

    ''' <summary>
    ''' Carries the outcome of one bTrimSave call to its handler. The base class holds the error,
    ''' the cancel flag and the caller's state, and this class adds the raw result array and a typed
    ''' Result. A handler should check e.Error and e.Cancelled before it reads e.Result, because
    ''' Result throws in either failed case instead of returning a value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class bTrimSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array passed to the constructor itself, not a copy. If the array's owner later
        ''' changes its first element, Result will show the new value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in this assembly, so handlers receive instances but
        ''' never build them. exception, cancelled and userState go to the base class, and results
        ''' keeps the values the call returned.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Visual Basic requires the base constructor call to come first. Error, Cancelled and
            ' UserState are therefore set before results is stored, and no member here changes
            ' them afterwards.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' ReadOnly with no setter, so one handler cannot replace the outcome seen by other
        ''' handlers of the same event. The value is worked out again on every read and is not
        ''' cached.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' If Error is set, this throws a TargetInvocationException whose InnerException is
                ' that error. Otherwise, if Cancelled is True, it throws
                ' InvalidOperationException. Error is checked first, so a call that both failed
                ' and was cancelled reports the failure.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is read. CType from Object to String converts the value
                ' rather than only casting it, so {"Saved"} gives "Saved", {42} gives "42" and
                ' {Nothing} gives Nothing. A results array that is Nothing raises
                ' NullReferenceException here, and an empty one raises IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as bTrimSaveCompletedEventArgs above, with a String Result. The two differ only
    ''' in which event hands them out, which lets each handler be typed to its own operation.
    ''' Because of the DebuggerStepThrough attribute, the debugger steps over these members, so
    ''' break inside the handler rather than trying to step into Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuyerLogSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the element at index 0 is ever read. Any later elements in the array are ignored by
        ''' every member of this class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is whatever object the caller supplied when it started the call. It comes back
        ''' unchanged as UserState, which lets one handler tell apart several calls that are in
        ''' flight at once.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' A handler that reads Result without first checking Error gets an exception here
                ' rather than a Nothing value. A failed save therefore cannot be mistaken for an
                ' empty reply.
                Me.RaiseExceptionIfNecessary
                ' Each read runs the conversion again. A handler that reads Result twice gets
                ' equal strings, because nothing is kept between reads.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns the call's outcome as an XML node rather than text. Every handler attached to the
    ''' same event receives this one object, so they all see the same node, and a change one handler
    ''' makes to that node is visible to the handlers that run after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuyerRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the caller's array reference. The node at index 0 is shared with whoever built the
        ''' array, not cloned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor keeps exception, cancelled and userState. This class only adds the
        ''' results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed as System.Xml.XmlNode, so any node kind is accepted. An XmlElement or an
        ''' XmlDocument stored in results(0) both come back through this property unchanged.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws before the cast is tried, so on a failed call the exception a handler
                ' sees comes from the call's Error and not from a bad cast.
                Me.RaiseExceptionIfNecessary
                ' CType to XmlNode is a reference conversion. A stored XmlElement is returned as
                ' it is, Nothing comes back as Nothing, and a stored String raises
                ' InvalidCastException instead of being parsed as XML.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds the result of the FabricMstRet call as an XmlNode. Reading e.Result on a cancelled
    ''' call throws InvalidOperationException, so a handler that ignores e.Cancelled fails at the
    ''' Result read, not earlier. The DesignerCategory attribute makes Visual Studio open this file
    ''' in the code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FabricMstRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once, in the constructor. No member writes to it again, and only Result reads it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in the same assembly can call this constructor. Outside code gets instances
        ''' only through the Completed event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' For a completed call with results = {someElement}, this returns someElement. For results
        ''' = {Nothing}, it returns Nothing, which a handler must test before it reads child nodes.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Turns a stored error or a cancellation into an exception at the point of
                ' reading. The rest of the args object, such as UserState, stays readable without
                ' any check.
                Me.RaiseExceptionIfNecessary
                ' The cast only checks the type and creates no new node, so the handler works on
                ' the same object that was stored.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for FabricMstSave, with a String Result. Apart from its name and event, it
    ''' matches the other String-returning classes in this file, so a fix to this pattern has to be
    ''' made in each class separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FabricMstSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' An Object array, so the stored value's runtime type decides how the String conversion in
        ''' Result behaves.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the four values in the order results, exception, cancelled, userState. The last
        ''' three are handed straight to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' No setter and no backing String field. The text is derived from results(0) on each read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' On success, meaning Error is Nothing and Cancelled is False, this does nothing
                ' and the conversion below runs.
                Me.RaiseExceptionIfNecessary
                ' With results = {"OK"}, this returns "OK". With results = {True}, CType converts
                ' the Boolean to its text form instead of failing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for GarmentMstRet, giving the returned value as an XmlNode. A handler
    ''' typically checks e.Error, then e.Cancelled, then tests e.Result for Nothing before it reads
    ''' the node.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GarmentMstRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array belongs to the caller that built it. This class only keeps a reference and
        ''' never resizes or clears it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception parameter becomes the base Error property, and that property is what makes
        ''' Result throw.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Storing results last means that, once construction ends, every base property and the
            ' array are set.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read repeats the error check and the cast, so code that calls Result in a loop pays
        ''' for that work on every pass.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' With Error set, this throws TargetInvocationException and wraps the original
                ' error as InnerException. Code that catches the exception should look at
                ' InnerException for the real cause.
                Me.RaiseExceptionIfNecessary
                ' An XmlElement in results(0) is returned as an XmlNode. A caller that needs
                ' element members such as attributes must cast it again.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for ProcessMstSave with a String Result. Like every class in this file, it
    ''' exposes Error, Cancelled and UserState through its base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProcessMstSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private, so handlers can reach the returned values only through Result, which applies
        ''' the error check first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor does no validation. A Nothing or empty results array is accepted here
        ''' and fails only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the first returned value as text. For example, results = {"P-12"} gives "P-12".
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Because this runs on every read, a handler that catches the exception and reads
                ' Result again gets the same exception again.
                Me.RaiseExceptionIfNecessary
                ' Conversion happens here, not in the constructor. A value that cannot become a
                ' String surfaces only when Result is read.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for PurTC with a String Result. A handler matches a completion to the call
    ''' that started it through UserState, because this class holds no request details of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PurTCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 matters. For example, an array of {"A", "B"} still gives Result "A".
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' cancelled is passed to the base class and exposed as Cancelled. When it is True, Result
        ''' throws even if results holds a value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only text result. To learn why a call failed, read e.Error instead of catching the
        ''' exception Result throws.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Raises the stored failure before any value is returned, so a handler never
                ' receives a half-valid result.
                Me.RaiseExceptionIfNecessary
                ' With results = {12.5}, CType turns the number into text instead of failing. With
                ' results = {"x"}, it returns "x" unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rCompanyDet, which returns an XmlNode, while the rCompanyMstDelete and
    ''' rCompanySave classes after it return Strings. A handler for this event must be written
    ''' against a node tree.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rCompanyDetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the returned values as Object, and the XmlNode cast in Result decides whether
        ''' they are usable.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Every argument is stored as given. Nothing is checked or copied at construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the shared node instance. Two reads give the same object, so code can compare
        ''' them by reference.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' If the call was cancelled, this throws InvalidOperationException, and the node
                ' in results(0), if any, is never returned.
                Me.RaiseExceptionIfNecessary
                ' A value that is not an XmlNode, such as the number 5, raises
                ' InvalidCastException here rather than being converted.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rCompanyMstDelete, carrying a String Result. A successful call with
    ''' results = {"Deleted"} gives Result "Deleted". A failed one throws on reading Result, so the
    ''' handler must check e.Error first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rCompanyMstDeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private, and written only by the constructor below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' This args object is built once per completion and passed to every handler of that event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A String property, so a handler compares or displays it directly. A stored Nothing comes
        ''' back as Nothing, not as text.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on failure or cancellation. Error takes precedence when both are set.
                Me.RaiseExceptionIfNecessary
                ' The conversion returns text for most simple values. An integer in results(0),
                ' for example 3, becomes "3".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rCompanySave with a String Result. Because Result throws rather than
    ''' returning a marker value, a handler that shows Result directly must guard it with an e.Error
    ''' check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rCompanySaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds whatever the call returned. This class reads only the first element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception can be Nothing on success. In that case Error is Nothing and Result returns
        ''' the converted value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Works the text out from results(0) on each read and stores nothing between reads.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' On a cancelled call this throws InvalidOperationException, even when the results
                ' array is filled.
                Me.RaiseExceptionIfNecessary
                ' If results(0) holds a String, it is returned as it is, the same reference and
                ' not a copy.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rCountryDelete, with a String Result. Its base class supplies Error,
    ''' Cancelled and UserState, and Result adds the typed value on top of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rCountryDeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reference is kept, so the array and its first element live as long as this args
        ''' object does.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' As with every constructor in this file, there is no guard on results; a bad array is
        ''' reported only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only. Reassigning e.Result in a handler will not compile, so a changed value must
        ''' go into a local variable.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Turns a failure into an exception at the moment the value is read, not when the
                ' event is raised.
                Me.RaiseExceptionIfNecessary
                ' An array of {"Removed"} gives Result "Removed". An array of {Nothing} gives
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rCountrySave, carrying a String Result. This class has the same members
    ''' as rCountryDeleteCompletedEventArgs above, but the two are separate types, so one handler
    ''' cannot take both unless e is declared as a shared base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rCountrySaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept as given, so the first element read by Result is exactly what the caller stored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps userState, and a handler reads it back through the UserState
        ''' property.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The String is not stored anywhere. It comes from results(0) through CType each time this
        ''' property is read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' If Error is set, the TargetInvocationException thrown here carries the original
                ' exception as InnerException.
                Me.RaiseExceptionIfNecessary
                ' A stored Boolean False converts to text rather than raising an exception.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rGarmentDel with a String Result. A handler that runs on a completed
    ''' call with Error = Nothing and Cancelled = False gets the converted first value; otherwise
    ''' reading Result throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rGarmentDelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private storage with no other reader than Result, so the only way to get the returned
        ''' values out is through the error-checking property.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend access keeps outside assemblies from building these, so every instance comes from
        ''' code inside this project.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text outcome of the call, read-only and recomputed on every access.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Runs before the index into results, so a failed call whose array is Nothing
                ' throws the wrapped error instead of a NullReferenceException.
                Me.RaiseExceptionIfNecessary
                ' For results = {7}, this returns "7".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rGarmentSave, with a String Result. Handlers receive the same instance
    ''' for the same completion, so reading Result in one handler does not affect what another
    ''' reads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rGarmentSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The returned values exactly as handed in; the class adds no defaults or copies.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' results is stored after the base constructor runs, so a partly built object is never
        ''' handed to a handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text outcome; its value depends entirely on results(0).
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' If Cancelled is True and Error is Nothing, this throws
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' A stored String is returned as it is; for example, {"G1"} gives "G1".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rGeneralDet, giving an XmlNode. It is the only node-returning class
    ''' among the rGeneral and rGen classes around it, so its handler cannot be shared with theirs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rGeneralDetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the returned node in slot 0 by reference. Changes made through Result change this
        ''' stored node too.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The arguments are stored as given and the constructor has no other effect.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A stored XmlDocument is returned typed as XmlNode, and its DocumentElement is reachable
        ''' only after a cast back to XmlDocument.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' This check is what stops a handler from getting Nothing or a partial node when
                ' the call failed.
                Me.RaiseExceptionIfNecessary
                ' A stored value of the wrong type fails here with InvalidCastException and is not
                ' converted.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rGeneralMstDelete, with a String Result. As in the other classes, Error
    ''' and Cancelled can be read freely, while Result enforces the check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rGeneralMstDeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Written once. A handler cannot reach it, so only the caller that built the array can
        ''' change its contents.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can create these objects.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the converted first value. Reading it several times is allowed but repeats the
        ''' work.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' An unchecked read on a failed call throws TargetInvocationException. Reading
                ' e.Error avoids the throw and gives the same exception directly.
                Me.RaiseExceptionIfNecessary
                ' For results = {0}, this gives "0" rather than Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rGenMstSave, carrying a String Result. The structure matches every other
    ''' String class in this file, so all of them behave the same on failure, on cancellation and on
    ''' bad arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rGenMstSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' An Object array. Result reads element 0 and ignores the rest.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' cancelled True with exception Nothing still makes Result throw, because the base check
        ''' also covers cancellation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only text outcome of the save, recomputed on each read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' A failed call never reaches the return below, so the conversion runs only on
                ' success.
                Me.RaiseExceptionIfNecessary
                ' With results = {"Done"}, this returns "Done". With an empty array, it raises
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for RSaveRegAndVAT with a String Result. A handler should read e.Error
    ''' first; if it is set, reading Result throws TargetInvocationException with that error inside.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RSaveRegAndVATCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the caller's array, not a copy, so what Result returns depends on the array's
        ''' state when it is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base values are set before results, so they are final by the time any handler runs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only String outcome with no cached value.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation leads to InvalidOperationException here, not to a Nothing value.
                Me.RaiseExceptionIfNecessary
                ' A number in slot 0, such as 15, becomes the text "15".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for rUserSave, with a String Result, as opposed to
    ''' UserRetCompletedEventArgs, which returns a node. The two events need differently typed
    ''' handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rUserSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The single source for Result, reached only through the property's error check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Arguments pass straight through. exception, cancelled and userState go to
        ''' AsyncCompletedEventArgs unchanged.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The text outcome of the call, derived on every read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, and checks failure first.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as text; for example, results = {"U1"} gives "U1".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for TaxMstDel with a String Result. Like the others, it throws from Result
    ''' instead of returning Nothing when the call failed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TaxMstDelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 of this array is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the args from the call's outcome. The error and cancel state go to the base
        ''' class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only. Handlers get the text but cannot change it for later handlers.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' On success this does nothing, and the conversion follows.
                Me.RaiseExceptionIfNecessary
                ' A stored Nothing gives Nothing, and a stored integer gives its digits as text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for TaxSave, carrying a String Result. It matches
    ''' TaxMstDelCompletedEventArgs above member for member but is a separate type with its own
    ''' event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TaxSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the returned values by reference for the life of this args object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor accepts Nothing for results without complaint. The failure appears only
        ''' on the first read of Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text outcome; each access repeats the error check and the conversion.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Makes a failed call throw here, so the stored error reaches whoever reads
                ' Result.
                Me.RaiseExceptionIfNecessary
                ' With results = {"T"}, this returns "T".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for TCRet, giving an XmlNode. Handlers sharing this event see one node
    ''' object, so one handler's edits to it reach the handlers after it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TCRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The stored node is shared by reference and never cloned.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the four completion values and keeps results for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the node, or Nothing when slot 0 holds Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' On cancellation this throws InvalidOperationException before any node is
                ' returned.
                Me.RaiseExceptionIfNecessary
                ' A reference conversion only. A String in slot 0 raises InvalidCastException and
                ' is not parsed.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for TrimMstRet, with an XmlNode Result. A handler should test e.Error and
    ''' e.Cancelled, then check the node for Nothing before walking it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TrimMstRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private storage read only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can build one.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the shared node. Two reads return the same instance.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Any stored error is rethrown here, wrapped in TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' A stored XmlElement comes back as it is, typed as XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for UserRet, giving an XmlNode, unlike rUserSaveCompletedEventArgs, which
    ''' gives a String. A single handler cannot serve both events while reading Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept by reference, so the node in slot 0 stays the caller's object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Values go to the base class and to results unchanged, with no checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' XML node outcome, read-only and recomputed on each access.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws on a failed or cancelled call. Error is checked before Cancelled.
                Me.RaiseExceptionIfNecessary
                ' A stored XmlDocument or XmlElement returns as it is, Nothing returns Nothing,
                ' and other types raise InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for YarnMstRet, with an XmlNode Result, paired with
    ''' YarnMstSaveCompletedEventArgs below, which returns a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class YarnMstRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the first element feeds Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor: handlers receive this object and never construct it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The node outcome. Its reference is shared by all handlers of the completion.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Stops a handler from reading a value from a call that failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' A cast, not a conversion: a value that is not an XmlNode fails here with
                ' InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for YarnMstSave, with a String Result, the counterpart of
    ''' YarnMstRetCompletedEventArgs above. As everywhere in this file, Result throws instead of
    ''' returning a value when Error is set or Cancelled is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class YarnMstSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the caller's array. Only element 0 is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the completion outcome. Base values are set first, then results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only text outcome, derived from results(0) on every read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException for a stored error, or
                ' InvalidOperationException for a cancellation.
                Me.RaiseExceptionIfNecessary
                ' For results = {"Y1"}, this returns "Y1". For results = {5}, it returns "5".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
