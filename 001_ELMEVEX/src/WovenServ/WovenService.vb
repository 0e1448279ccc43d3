' Acts as the client proxy for a SOAP web service. It inherits SoapHttpClientProtocol, so request
' and response serialization and the HTTP transport come from that base class, and the
' WebServiceBinding attribute gives the binding name WovenServiceSoap and its XML namespace. For
' each remote operation it holds a private SendOrPostCallback field named after the operation plus
' OperationCompleted, and a public event named after the operation plus Completed. A caller can
' therefore attach a handler to one operation's event without receiving any other. The fields and
' events are instance members, so handlers must be attached to the same proxy object on which
' calls are started. XmlInclude registers MarshalByRefObject as a type the XML serializer must
' recognise, DebuggerStepThrough makes the debugger step over this class, and
' DesignerCategory("code") makes Visual Studio open this Component-derived class as code rather
' than in a designer.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services","4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WovenServiceSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MarshalByRefObject))>  _
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' SendOrPostCallback is the delegate type that the inherited InvokeAsync takes as its
        ''' completion callback. The base class runs that callback through the synchronization
        ''' context captured when the call began, so a handler reached this way runs on the UI
        ''' thread if the call started there. Like every callback field here, this one is a
        ''' reference that stays Nothing until code in the class assigns it. Its base name,
        ''' GET_DecimalParameters, is the same as that of the GET_DecimalParametersCompleted event
        ''' declared below, and the name's upper-case prefix is kept exactly as written.
        ''' </summary>
        Private GET_DecimalParametersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Shares the base name ValidateGST with the ValidateGSTCompleted event. The other callback
        ''' fields keep this same pairing of field and event by name, which is how a maintainer
        ''' finds which event belongs to which operation.
        ''' </summary>
        Private ValidateGSTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The underscores in Get_Con_Uname_Pwd are part of the identifier and appear the same way
        ''' in the matching event name. Renaming one without the other breaks the name
        ''' correspondence the class keeps between fields and events.
        ''' </summary>
        Private Get_Con_Uname_PwdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateSalesQrcodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetUserParametersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportHSNDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ExecuteNonProcedure_AWS, ExecuteQuery_AWS_MST and ExecuteQuery_AWS each have a field of
        ''' their own, separate from the plain ExecuteQuery and ExecuteNonQuery fields further down.
        ''' Changing one of these does not touch the others.
        ''' </summary>
        Private ExecuteNonProcedure_AWSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This name differs from ExecuteQuery_AWS only by the _MST suffix, so a search for
        ''' ExecuteQuery_AWS also finds this field. Check the full name before editing.
        ''' </summary>
        Private ExecuteQuery_AWS_MSTOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MakeConnect_AWSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Chk_Local_or_NotOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteQuery_AWSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Check_InternetConnOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DebitNoteDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private POReceiptSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ReportSchedularSave is spelled the same way in its event. Any handler code that refers
        ''' to the event must use this spelling, although letter case does not matter in Visual
        ''' Basic.
        ''' </summary>
        Private ReportSchedularSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private POReceiptDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PB_NewSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PB_NewDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesUpdateInPortalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SalesEwaysavve is used as it stands, and the SalesEwaysavveCompleted event uses the
        ''' identical spelling. Handlers wired with AddHandler or Handles must match it.
        ''' </summary>
        Private SalesEwaysavveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnqQuotationSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetServerURL keeps its upper-case URL suffix. Visual Basic ignores case, so a second
        ''' field spelled GetServerUrlOperationCompleted would clash with this one rather than add a
        ''' new field.
        ''' </summary>
        Private GetServerURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FactoryRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FactoryPasswordUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RepCompanyMstOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PayHolidayDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PayHolidaySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RepCountryMstOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUserdtlsinXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lower-case r prefix in rBuyerSave, rBuyerDet and rBuyerMstDelete belongs to the
        ''' identifiers. Because identifiers are case-insensitive, RBuyerSaveOperationCompleted
        ''' would refer to this same field.
        ''' </summary>
        Private rBuyerSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rBuyerDetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rBuyerMstDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lower-case b prefix on the three bBuyerPortFolio fields is kept in their event names
        ''' as well.
        ''' </summary>
        Private bBuyerPortFolioSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The name bBuyerPortFolioReterive is kept as written, and its event shares this spelling
        ''' exactly.
        ''' </summary>
        Private bBuyerPortFolioReteriveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private bBuyerPortFolioDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rGenMstSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rGeneralDetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rGeneralMstDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RSaveBankAssign starts with an upper-case R, unlike the lower-case r names above. Case
        ''' makes no difference to the compiler, so it is treated the same as rSaveBankAssign.
        ''' </summary>
        Private RSaveBankAssignOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RepBuyerMstOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Three names here carry the BHouse part and one carries FromOtherDB. Each of the four has
        ''' its own callback and event, and none of them is shared with ReturnDatasetFromQuery
        ''' further down.
        ''' </summary>
        Private ReturnDatasetFromQuery_FromBHouseDBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteQueryToBHouseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateQueryToBHouseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnDatasetFromQuery_FromOtherDBOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Import_Customer_From_Access, Import_Category_From_Access and Import_Item_From_Access
        ''' keep their underscores. The later ImportTransactionDataFromAccess has none, so a search
        ''' that includes underscores will not find all four.
        ''' </summary>
        Private Import_Customer_From_AccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Import_Category_From_AccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Import_Item_From_AccessOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BranchWiswOpeningBalanceSave is used exactly as written, and its event shares the
        ''' spelling.
        ''' </summary>
        Private BranchWiswOpeningBalanceSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DtToYMD has its own field and event like every other operation. Nothing shown here gives
        ''' it different handling.
        ''' </summary>
        Private DtToYMDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportTransactionDataFromAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CompanyLogsave, BranchLogsave and CustomerLogsave end in a lower-case save. Since Visual
        ''' Basic ignores case, a new field named CompanyLogSaveOperationCompleted would collide
        ''' with this one.
        ''' </summary>
        Private CompanyLogsaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BranchLogsaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BranchLogDelete and CustomerLogDelete use a capital D, in contrast to the lower-case
        ''' save of their Save counterparts. This difference matters only to readers, not to the
        ''' compiler.
        ''' </summary>
        Private BranchLogDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerLogDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesOrderSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesOrderDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PaymentReqSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesOrderCancellationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AccGroupSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PurchaseBillSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PurchaseBillDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContraSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CurrencySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private JournalSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TemplateSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SendEmailAttachment and SendEmailAttachment_New are separate fields with separate
        ''' events. A handler attached for one is not called for the other.
        ''' </summary>
        Private SendEmailAttachmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailAttachment_NewOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesManSaveComOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DealerSaveComOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerLogsaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BankReconcliationUpdate is kept as spelled, and the BankReconcliationUpdateCompleted
        ''' event matches it.
        ''' </summary>
        Private BankReconcliationUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BundleMstSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BundleMstDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PDCUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BannerLogoRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductLogoRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImgRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BankSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DepartmentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TransporterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DriverSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This field is named EventSaveOperationCompleted, and its event EventSaveCompleted begins
        ''' with the word Event. That is allowed because the word is only part of a longer
        ''' identifier, not the Event keyword itself.
        ''' </summary>
        Private EventSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DesignationSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' AgingSlabSave and the later AgeingSlabDelete are spelled differently, so a search for
        ''' one does not find the other.
        ''' </summary>
        Private AgingSlabSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserPARAMETERSSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsigneeSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaxSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UOMSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductCategorySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BrandSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SupplierSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BranchSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompanyBranchSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WarehouseSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductDetailsSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' rCountrySave and rCountryDelete form a lower-case-r pair, like the rBuyer fields. Their
        ''' events repeat the same prefix.
        ''' </summary>
        Private rCountrySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private rCountryDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UserRet and CustUserRet are separate names with their own callbacks. Cust is not the
        ''' same identifier as Customer, so CustomerUserSave and CustUserRet do not share anything
        ''' through their names.
        ''' </summary>
        Private UserRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerUserSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustUserRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QuotationSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProformaInvoiceSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QuotationDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProformaDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DeliveryChellanSave, DeliveryChellanDelete and DeliveryChellanCancellation share the
        ''' Chellan spelling, which their events repeat.
        ''' </summary>
        Private DeliveryChellanSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' MaterialTransferReceiptSave and USP_MaterialTransRec_Delete are spelled differently.
        ''' Matching them by name alone does not work.
        ''' </summary>
        Private MaterialTransferReceiptSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ItemReturnFromCustOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PaymentCollectionSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeliveryChellanDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' BranchTranferDelete is spelled differently from BranchTransferSave further down. A
        ''' search for Transfer finds only the Save field.
        ''' </summary>
        Private BranchTranferDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The USP_ prefix and underscores are part of this identifier and of its event name.
        ''' </summary>
        Private USP_MaterialTransRec_DeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DCReturnDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SuppilerReturnDelete and SuppilerReturnSave share this spelling, and so do their events.
        ''' </summary>
        Private SuppilerReturnDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeliveryChellanCancellationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SalesEinvoicesave ends in a lower-case save while SalesEinvoiceUpdate capitalises
        ''' Update. Because case is ignored, a SalesEinvoiceSaveOperationCompleted field would clash
        ''' with this one.
        ''' </summary>
        Private SalesEinvoicesaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesEinvoiceUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApiConfig_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' TransHistroySave is used as written, and its event shares the spelling.
        ''' </summary>
        Private TransHistroySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EInvoiceLogSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesBillSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DCReturnSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SuppilerReturnSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BranchTransferSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesBillDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FollowUpDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' QUOTATIONFollowUpDelete uses an all-upper-case prefix, while the matching save field
        ''' further down is QutotationFollowUpSave. The two names differ in letters, not just in
        ''' case, so they are unrelated identifiers.
        ''' </summary>
        Private QUOTATIONFollowUpDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesBillCancellationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PaymentReceiptSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PaymentReceiptDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreditNoteSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreditNoteDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private POSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PODeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BillPaymentSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BillPaymentDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DebitNoteSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' DB_BackUp keeps its underscore and the capital U, and its event does the same.
        ''' </summary>
        Private DB_BackUpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindMACAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EcecuteProcedure and ExecuteProcedure are two distinct fields with two distinct events.
        ''' A handler on one receives nothing from the other, so check the exact spelling when
        ''' wiring handlers.
        ''' </summary>
        Private EcecuteProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdatedExeDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the ExecuteProcedure field, not EcecuteProcedure above. Each has its own
        ''' SendOrPostCallback.
        ''' </summary>
        Private ExecuteProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDeleteHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' customerContractdetailsave starts with a lower-case c. Case is ignored by the compiler,
        ''' so a CustomerContractDetailSave field would collide with it.
        ''' </summary>
        Private customerContractdetailsaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' EcecuteQuery, ExecuteQuery, ExecuteQuery_DS and ExecuteNonQuery all exist side by side
        ''' as separate callbacks. Editing one of them does not change the others.
        ''' </summary>
        Private EcecuteQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteNonQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FillDatasetFromQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnDatasetFromProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' FillDatasetFromProcedure and FillDatasetFromProcedure_DS differ only by the _DS suffix.
        ''' Each has its own field and event.
        ''' </summary>
        Private FillDatasetFromProcedureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FillDatasetFromProcedure_DSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChkRecordsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' makeDir begins with a lower-case letter and GetDir with a capital. Only their spelling,
        ''' not their case, keeps them apart.
        ''' </summary>
        Private makeDirOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDirOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnConStringOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the ExecuteQuery field. ExecuteQuery_DS below and the _AWS variants above are
        ''' separate from it.
        ''' </summary>
        Private ExecuteQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteQuery_DSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductImageupdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnDatasetFromQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginRetOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' sGetUserRights, sSaveUserRights, sGetUserShortcuts and sSaveUserShortcuts keep their
        ''' lower-case s prefix, which their events repeat.
        ''' </summary>
        Private sGetUserRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sSaveUserRightsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sGetUserShortcutsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SaveHistory sits between the s-prefixed shortcut fields but carries no prefix. It is
        ''' separate from SaveDeleteHistory further up.
        ''' </summary>
        Private SaveHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sSaveUserShortcutsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ParameterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BankImgRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RetParameters and RetParametersUpdate are separate callbacks, and RetUserParameters near
        ''' the top is a third.
        ''' </summary>
        Private RetParametersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RetParametersUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ColdCallSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EnquirySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DispatchSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delivary_Notify_Save keeps its underscores and spelling, and the event name matches it.
        ''' </summary>
        Private Delivary_Notify_SaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MOQSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' QutotationFollowUpSave is spelled as it stands. It is not paired by name with
        ''' QUOTATIONFollowUpDelete, because the two differ in letters, not just in case.
        ''' </summary>
        Private QutotationFollowUpSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FollowUpSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' TermsandConditionSave and TermsAndConditionDelete share a prefix that differs only in
        ''' case, which Visual Basic treats as the same text. A new
        ''' TermsAndConditionSaveOperationCompleted field would therefore collide with this one.
        ''' </summary>
        Private TermsandConditionSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TermsAndConditionDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AgeingSlabDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExcelLedgerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SalesFollowUpSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CityMasterSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExcelProductOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ExcelOutStandingBills and ExcelOutStandingBills1 are distinct fields with distinct
        ''' events. A handler must be attached to the one whose call was made.
        ''' </summary>
        Private ExcelOutStandingBillsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExcelOutStandingBills1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ParametersDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' OpeningSlNoDELETE and OpeningSlNoSAVE use upper-case suffixes. Since case is ignored,
        ''' OpeningSlNoSaveOperationCompleted would name this same field.
        ''' </summary>
        Private OpeningSlNoDELETEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpeningSlNoSAVEOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserPasswordUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserDeviceIdUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' UpdateEwaybilldetails and UpdateEwayBillResponse write Eway bill with different letter
        ''' case. Only the details and Response parts tell them apart to the compiler.
        ''' </summary>
        Private UpdateEwaybilldetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateEInvoiceResponseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateEwayBillResponseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompanySaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductDetailsUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CustomerDetailsUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' CompanyLogoRetrieve is the last operation with a callback. BannerLogoRetrieve,
        ''' ProductLogoRetrieve, ImgRetrieve and BankImgRetrieve each have their own fields above.
        ''' </summary>
        Private CompanyLogoRetrieveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the only field in the class that is not a SendOrPostCallback. As a Boolean it
        ''' starts as False and keeps that value until code in this class assigns it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Event GET_DecimalParametersCompleted As GET_DecimalParametersCompletedEventHandler
        
        '''<remarks/>
        Public Event ValidateGSTCompleted As ValidateGSTCompletedEventHandler
        
        '''<remarks/>
        Public Event Get_Con_Uname_PwdCompleted As Get_Con_Uname_PwdCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateSalesQrcodeCompleted As UpdateSalesQrcodeCompletedEventHandler
        
        '''<remarks/>
        Public Event RetUserParametersCompleted As RetUserParametersCompletedEventHandler
        
        '''<remarks/>
        Public Event ImportHSNDetailsCompleted As ImportHSNDetailsCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteNonProcedure_AWSCompleted As ExecuteNonProcedure_AWSCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQuery_AWS_MSTCompleted As ExecuteQuery_AWS_MSTCompletedEventHandler
        
        '''<remarks/>
        Public Event MakeConnect_AWSCompleted As MakeConnect_AWSCompletedEventHandler
        
        '''<remarks/>
        Public Event Chk_Local_or_NotCompleted As Chk_Local_or_NotCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQuery_AWSCompleted As ExecuteQuery_AWSCompletedEventHandler
        
        '''<remarks/>
        Public Event Check_InternetConnCompleted As Check_InternetConnCompletedEventHandler
        
        '''<remarks/>
        Public Event DebitNoteDeleteCompleted As DebitNoteDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event POReceiptSaveCompleted As POReceiptSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ReportSchedularSaveCompleted As ReportSchedularSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event POReceiptDeleteCompleted As POReceiptDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event PB_NewSaveCompleted As PB_NewSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PB_NewDeleteCompleted As PB_NewDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesUpdateInPortalCompleted As SalesUpdateInPortalCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesEwaysavveCompleted As SalesEwaysavveCompletedEventHandler
        
        '''<remarks/>
        Public Event EnqQuotationSaveCompleted As EnqQuotationSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event UploadFileCompleted As UploadFileCompletedEventHandler
        
        '''<remarks/>
        Public Event GetServerURLCompleted As GetServerURLCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryRetCompleted As FactoryRetCompletedEventHandler
        
        '''<remarks/>
        Public Event FactoryPasswordUpdateCompleted As FactoryPasswordUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCompanyMstCompleted As RepCompanyMstCompletedEventHandler
        
        '''<remarks/>
        Public Event PayHolidayDeleteCompleted As PayHolidayDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event PayHolidaySaveCompleted As PayHolidaySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event RepCountryMstCompleted As RepCountryMstCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveUserdtlsinXmlCompleted As SaveUserdtlsinXmlCompletedEventHandler
        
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
        Public Event rGenMstSaveCompleted As rGenMstSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rGeneralDetCompleted As rGeneralDetCompletedEventHandler
        
        '''<remarks/>
        Public Event rGeneralMstDeleteCompleted As rGeneralMstDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event RSaveBankAssignCompleted As RSaveBankAssignCompletedEventHandler
        
        '''<remarks/>
        Public Event RepBuyerMstCompleted As RepBuyerMstCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnDatasetFromQuery_FromBHouseDBCompleted As ReturnDatasetFromQuery_FromBHouseDBCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQueryToBHouseCompleted As ExecuteQueryToBHouseCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateQueryToBHouseCompleted As UpdateQueryToBHouseCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnDatasetFromQuery_FromOtherDBCompleted As ReturnDatasetFromQuery_FromOtherDBCompletedEventHandler
        
        '''<remarks/>
        Public Event Import_Customer_From_AccessCompleted As Import_Customer_From_AccessCompletedEventHandler
        
        '''<remarks/>
        Public Event Import_Category_From_AccessCompleted As Import_Category_From_AccessCompletedEventHandler
        
        '''<remarks/>
        Public Event Import_Item_From_AccessCompleted As Import_Item_From_AccessCompletedEventHandler
        
        '''<remarks/>
        Public Event BranchWiswOpeningBalanceSaveCompleted As BranchWiswOpeningBalanceSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DtToYMDCompleted As DtToYMDCompletedEventHandler
        
        '''<remarks/>
        Public Event ImportTransactionDataFromAccessCompleted As ImportTransactionDataFromAccessCompletedEventHandler
        
        '''<remarks/>
        Public Event CompanyLogsaveCompleted As CompanyLogsaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BranchLogsaveCompleted As BranchLogsaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BranchLogDeleteCompleted As BranchLogDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event CustomerLogDeleteCompleted As CustomerLogDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesOrderSaveCompleted As SalesOrderSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesOrderDeleteCompleted As SalesOrderDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event PaymentReqSaveCompleted As PaymentReqSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesOrderCancellationCompleted As SalesOrderCancellationCompletedEventHandler
        
        '''<remarks/>
        Public Event AccGroupSaveCompleted As AccGroupSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurchaseBillSaveCompleted As PurchaseBillSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PurchaseBillDeleteCompleted As PurchaseBillDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ContraSaveCompleted As ContraSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event CurrencySaveCompleted As CurrencySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event LoginHistoryCompleted As LoginHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event JournalSaveCompleted As JournalSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TemplateSaveCompleted As TemplateSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SendEmailAttachmentCompleted As SendEmailAttachmentCompletedEventHandler
        
        '''<remarks/>
        Public Event SendEmailAttachment_NewCompleted As SendEmailAttachment_NewCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesManSaveComCompleted As SalesManSaveComCompletedEventHandler
        
        '''<remarks/>
        Public Event DealerSaveComCompleted As DealerSaveComCompletedEventHandler
        
        '''<remarks/>
        Public Event CustomerLogsaveCompleted As CustomerLogsaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BankReconcliationUpdateCompleted As BankReconcliationUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event BundleMstSaveCompleted As BundleMstSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BundleMstDeleteCompleted As BundleMstDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event PDCUpdateCompleted As PDCUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event BannerLogoRetrieveCompleted As BannerLogoRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProductLogoRetrieveCompleted As ProductLogoRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event ImgRetrieveCompleted As ImgRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event BankSaveCompleted As BankSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DepartmentSaveCompleted As DepartmentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TransporterSaveCompleted As TransporterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DriverSaveCompleted As DriverSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event EventSaveCompleted As EventSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DesignationSaveCompleted As DesignationSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event AgingSlabSaveCompleted As AgingSlabSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event CustomerSaveCompleted As CustomerSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event UserPARAMETERSSaveCompleted As UserPARAMETERSSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsigneeSaveCompleted As ConsigneeSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TaxSaveCompleted As TaxSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event UOMSaveCompleted As UOMSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProductCategorySaveCompleted As ProductCategorySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BrandSaveCompleted As BrandSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SupplierSaveCompleted As SupplierSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BranchSaveCompleted As BranchSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event CompanyBranchSaveCompleted As CompanyBranchSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event WarehouseSaveCompleted As WarehouseSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProductDetailsSaveCompleted As ProductDetailsSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rCountrySaveCompleted As rCountrySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event rCountryDeleteCompleted As rCountryDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event UserSaveCompleted As UserSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event UserRetCompleted As UserRetCompletedEventHandler
        
        '''<remarks/>
        Public Event CustomerUserSaveCompleted As CustomerUserSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event CustUserRetCompleted As CustUserRetCompletedEventHandler
        
        '''<remarks/>
        Public Event QuotationSaveCompleted As QuotationSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProformaInvoiceSaveCompleted As ProformaInvoiceSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event QuotationDeleteCompleted As QuotationDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ProformaDeleteCompleted As ProformaDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DeliveryChellanSaveCompleted As DeliveryChellanSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MaterialTransferReceiptSaveCompleted As MaterialTransferReceiptSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ItemReturnFromCustCompleted As ItemReturnFromCustCompletedEventHandler
        
        '''<remarks/>
        Public Event PaymentCollectionSaveCompleted As PaymentCollectionSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DeliveryChellanDeleteCompleted As DeliveryChellanDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event BranchTranferDeleteCompleted As BranchTranferDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event USP_MaterialTransRec_DeleteCompleted As USP_MaterialTransRec_DeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DCReturnDeleteCompleted As DCReturnDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event SuppilerReturnDeleteCompleted As SuppilerReturnDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DeliveryChellanCancellationCompleted As DeliveryChellanCancellationCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesEinvoicesaveCompleted As SalesEinvoicesaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesEinvoiceUpdateCompleted As SalesEinvoiceUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event ApiConfig_SaveCompleted As ApiConfig_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TransHistroySaveCompleted As TransHistroySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event EInvoiceLogSaveCompleted As EInvoiceLogSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesBillSaveCompleted As SalesBillSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DCReturnSaveCompleted As DCReturnSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SuppilerReturnSaveCompleted As SuppilerReturnSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BranchTransferSaveCompleted As BranchTransferSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesBillDeleteCompleted As SalesBillDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event FollowUpDeleteCompleted As FollowUpDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event QUOTATIONFollowUpDeleteCompleted As QUOTATIONFollowUpDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesBillCancellationCompleted As SalesBillCancellationCompletedEventHandler
        
        '''<remarks/>
        Public Event PaymentReceiptSaveCompleted As PaymentReceiptSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PaymentReceiptDeleteCompleted As PaymentReceiptDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event CreditNoteSaveCompleted As CreditNoteSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event CreditNoteDeleteCompleted As CreditNoteDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event POSaveCompleted As POSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event PODeleteCompleted As PODeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event BillPaymentSaveCompleted As BillPaymentSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BillPaymentDeleteCompleted As BillPaymentDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event DebitNoteSaveCompleted As DebitNoteSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DB_BackUpCompleted As DB_BackUpCompletedEventHandler
        
        '''<remarks/>
        Public Event FindMACAddressCompleted As FindMACAddressCompletedEventHandler
        
        '''<remarks/>
        Public Event EcecuteProcedureCompleted As EcecuteProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUpdatedExeDateCompleted As GetUpdatedExeDateCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteProcedureCompleted As ExecuteProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDeleteHistoryCompleted As SaveDeleteHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event customerContractdetailsaveCompleted As customerContractdetailsaveCompletedEventHandler
        
        '''<remarks/>
        Public Event EcecuteQueryCompleted As EcecuteQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteNonQueryCompleted As ExecuteNonQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event FillDatasetFromQueryCompleted As FillDatasetFromQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnDatasetFromProcedureCompleted As ReturnDatasetFromProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event FillDatasetFromProcedureCompleted As FillDatasetFromProcedureCompletedEventHandler
        
        '''<remarks/>
        Public Event FillDatasetFromProcedure_DSCompleted As FillDatasetFromProcedure_DSCompletedEventHandler
        
        '''<remarks/>
        Public Event ChkRecordsCompleted As ChkRecordsCompletedEventHandler
        
        '''<remarks/>
        Public Event makeDirCompleted As makeDirCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDirCompleted As GetDirCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnConStringCompleted As ReturnConStringCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQueryCompleted As ExecuteQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteQuery_DSCompleted As ExecuteQuery_DSCompletedEventHandler
        
        '''<remarks/>
        Public Event ProductImageupdateCompleted As ProductImageupdateCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnDatasetFromQueryCompleted As ReturnDatasetFromQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event LoginRetCompleted As LoginRetCompletedEventHandler
        
        '''<remarks/>
        Public Event sGetUserRightsCompleted As sGetUserRightsCompletedEventHandler
        
        '''<remarks/>
        Public Event sSaveUserRightsCompleted As sSaveUserRightsCompletedEventHandler
        
        '''<remarks/>
        Public Event sGetUserShortcutsCompleted As sGetUserShortcutsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveHistoryCompleted As SaveHistoryCompletedEventHandler
        
        '''<remarks/>
        Public Event sSaveUserShortcutsCompleted As sSaveUserShortcutsCompletedEventHandler
        
        '''<remarks/>
        Public Event ParameterSaveCompleted As ParameterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event BankImgRetrieveCompleted As BankImgRetrieveCompletedEventHandler
        
        '''<remarks/>
        Public Event RetParametersCompleted As RetParametersCompletedEventHandler
        
        '''<remarks/>
        Public Event RetParametersUpdateCompleted As RetParametersUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event ColdCallSaveCompleted As ColdCallSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event EnquirySaveCompleted As EnquirySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event DispatchSaveCompleted As DispatchSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event Delivary_Notify_SaveCompleted As Delivary_Notify_SaveCompletedEventHandler
        
        '''<remarks/>
        Public Event MOQSaveCompleted As MOQSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event QutotationFollowUpSaveCompleted As QutotationFollowUpSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event FollowUpSaveCompleted As FollowUpSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TermsandConditionSaveCompleted As TermsandConditionSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event TermsAndConditionDeleteCompleted As TermsAndConditionDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event AgeingSlabDeleteCompleted As AgeingSlabDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event ExcelLedgerCompleted As ExcelLedgerCompletedEventHandler
        
        '''<remarks/>
        Public Event SalesFollowUpSaveCompleted As SalesFollowUpSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event CityMasterSaveCompleted As CityMasterSaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ExcelProductCompleted As ExcelProductCompletedEventHandler
        
        '''<remarks/>
        Public Event ExcelOutStandingBillsCompleted As ExcelOutStandingBillsCompletedEventHandler
        
        '''<remarks/>
        Public Event ExcelOutStandingBills1Completed As ExcelOutStandingBills1CompletedEventHandler
        
        '''<remarks/>
        Public Event ParametersDeleteCompleted As ParametersDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event OpeningSlNoDELETECompleted As OpeningSlNoDELETECompletedEventHandler
        
        '''<remarks/>
        Public Event OpeningSlNoSAVECompleted As OpeningSlNoSAVECompletedEventHandler
        
        '''<remarks/>
        Public Event UserPasswordUpdateCompleted As UserPasswordUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event UserDeviceIdUpdateCompleted As UserDeviceIdUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateEwaybilldetailsCompleted As UpdateEwaybilldetailsCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateEInvoiceResponseCompleted As UpdateEInvoiceResponseCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateEwayBillResponseCompleted As UpdateEwayBillResponseCompletedEventHandler
        
        '''<remarks/>
        Public Event CompanySaveCompleted As CompanySaveCompletedEventHandler
        
        '''<remarks/>
        Public Event ProductDetailsUpdateCompleted As ProductDetailsUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event CustomerDetailsUpdateCompleted As CustomerDetailsUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event CompanyLogoRetrieveCompleted As CompanyLogoRetrieveCompletedEventHandler
        
    End Class
    
End Namespace
