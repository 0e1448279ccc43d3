Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()

        'Required by the Windows Form Designer
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MdiMain))
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelInTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelLoginUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelTargetOMLINK = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripMenu = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HeaderAdministratorToolStripSplitButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.UserRightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TermsAndConditionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HeaderMasterToolStripSplitButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.CategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerBranchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HeaderReportToolStripSplitButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.DCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDCAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.PendingDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutstandingReceiptsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutstandingPaymentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatementOfAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.S = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutStandingSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplierSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesItemDetialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerItemDetialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentReceiptDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesOrderTrackingReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Other_DeliveryChellan_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Other_SalesBill_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Other_PaymentReceipt_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Other_CreditNote_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Other_SalesOrder_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.Other_SalesBillPrint_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.PendingDcToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalesRegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.OutstandingReceiptsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.OutstandingSummaryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatementOfAccountForCustomerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.PaymentReceiptDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.SORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItemAdmin = New IsstControls.IsstMenu()
        Me.MenuItemControlCenter = New IsstControls.IsstMenu()
        Me.MenuItemNewUser = New IsstControls.IsstMenu()
        Me.MenuCustomerReg = New IsstControls.IsstMenu()
        Me.MenuItemUserRights = New IsstControls.IsstMenu()
        Me.MnuChgPwrd = New IsstControls.IsstMenu()
        Me.MenuItemTermsAndCondition = New IsstControls.IsstMenu()
        Me.MenuItemLogOff = New IsstControls.IsstMenu()
        Me.MenuItemUpdateCustomerStatus = New IsstControls.IsstMenu()
        Me.MnuExecuteQry = New IsstControls.IsstMenu()
        Me.MnuUpdateDeviceid = New IsstControls.IsstMenu()
        Me.MnuDelHis = New IsstControls.IsstMenu()
        Me.MnuItemContractDetails = New IsstControls.IsstMenu()
        Me.MenuApiConfig = New IsstControls.IsstMenu()
        Me.MenuItemUserControlCenter = New IsstControls.IsstMenu()
        Me.MenuItemMaster = New IsstControls.IsstMenu()
        Me.MenuItemCompany = New IsstControls.IsstMenu()
        Me.MenuItemCompanyLog = New IsstControls.IsstMenu()
        Me.MenuItemBranch = New IsstControls.IsstMenu()
        Me.MenuItemBranchLog = New IsstControls.IsstMenu()
        Me.MenuItemDepartment = New IsstControls.IsstMenu()
        Me.MenuItemDesignation = New IsstControls.IsstMenu()
        Me.MenuItemCurrency = New IsstControls.IsstMenu()
        Me.MenuItemTax = New IsstControls.IsstMenu()
        Me.MenuItemUOM = New IsstControls.IsstMenu()
        Me.MenuItemBrand = New IsstControls.IsstMenu()
        Me.MenuItemProductCategory = New IsstControls.IsstMenu()
        Me.MenuItemProductDetail = New IsstControls.IsstMenu()
        Me.MenuItemProductPriceUpdate = New IsstControls.IsstMenu()
        Me.MenuItemMOQ = New IsstControls.IsstMenu()
        Me.MenuItemCustomerBranch = New IsstControls.IsstMenu()
        Me.MenuItemCustomerLog = New IsstControls.IsstMenu()
        Me.MenuItemTemplate = New IsstControls.IsstMenu()
        Me.MenuItemPromotional = New IsstControls.IsstMenu()
        Me.MenuItemSalesManMaster = New IsstControls.IsstMenu()
        Me.MenuItemGroup = New IsstControls.IsstMenu()
        Me.MenuItemDealerCommission = New IsstControls.IsstMenu()
        Me.MenuItemCustomer = New IsstControls.IsstMenu()
        Me.MnuCusMaster = New IsstControls.IsstMenu()
        Me.MnuSuppMaster = New IsstControls.IsstMenu()
        Me.MenuItemOPBranchWise = New IsstControls.IsstMenu()
        Me.MenuItemOpeningSerial = New IsstControls.IsstMenu()
        Me.MnuWarehouse = New IsstControls.IsstMenu()
        Me.MnuBundleMst = New IsstControls.IsstMenu()
        Me.MnuCity = New IsstControls.IsstMenu()
        Me.MenuItemInvoiceAgeSlab = New IsstControls.IsstMenu()
        Me.MenuItemCollectionSlip = New IsstControls.IsstMenu()
        Me.MenuItemUpdateCustomerMaster = New IsstControls.IsstMenu()
        Me.MnuCustomerdetailupdate = New IsstControls.IsstMenu()
        Me.MenuItemTransporterMaster = New IsstControls.IsstMenu()
        Me.MenuItemDriverMaster = New IsstControls.IsstMenu()
        Me.MenuItemFormSalesEventMaster = New IsstControls.IsstMenu()
        Me.MenuItemGSTLimitationForEwayBill = New IsstControls.IsstMenu()
        Me.MenuItemTransaction = New IsstControls.IsstMenu()
        Me.MenuItemPurchaseOrder = New IsstControls.IsstMenu()
        Me.MenuItemPurchaseBill = New IsstControls.IsstMenu()
        Me.MenuItemPaymentRequest = New IsstControls.IsstMenu()
        Me.MenuItemInventory = New IsstControls.IsstMenu()
        Me.MenuItemMaterialReceipt = New IsstControls.IsstMenu()
        Me.MenuItemTransfer = New IsstControls.IsstMenu()
        Me.MenuItemTransferReceipt = New IsstControls.IsstMenu()
        Me.MenuItemDeliveryChallan = New IsstControls.IsstMenu()
        Me.MenuItemDCCancellation = New IsstControls.IsstMenu()
        Me.MenuItemDCReturn = New IsstControls.IsstMenu()
        Me.MenuItemStockReceonciliation = New IsstControls.IsstMenu()
        Me.MnuDispatch = New IsstControls.IsstMenu()
        Me.MnuDelivaryNfy = New IsstControls.IsstMenu()
        Me.MenuItemSales = New IsstControls.IsstMenu()
        Me.MenuItemQuotation = New IsstControls.IsstMenu()
        Me.MnuPI = New IsstControls.IsstMenu()
        Me.MenuItemSalesOrder = New IsstControls.IsstMenu()
        Me.MenuItemSalesBill = New IsstControls.IsstMenu()
        Me.MenuItemInvoiceCancellation = New IsstControls.IsstMenu()
        Me.MenuItemSalesOrderClose = New IsstControls.IsstMenu()
        Me.MnuUpdatedintally = New IsstControls.IsstMenu()
        Me.MenuItemSalesUploadCusPortal = New IsstControls.IsstMenu()
        Me.MenuItemFormPaymentFollowUp = New IsstControls.IsstMenu()
        Me.MenuItemAccounts = New IsstControls.IsstMenu()
        Me.MenuItemPaymentReceipt = New IsstControls.IsstMenu()
        Me.MenuItemAccPayment = New IsstControls.IsstMenu()
        Me.MenuItemItemReturnfromcus = New IsstControls.IsstMenu()
        Me.MenuItemMaterialReturn = New IsstControls.IsstMenu()
        Me.MnuContra = New IsstControls.IsstMenu()
        Me.MenuItemJournal = New IsstControls.IsstMenu()
        Me.MenuItemCreditNote = New IsstControls.IsstMenu()
        Me.MenuItemDebitNote = New IsstControls.IsstMenu()
        Me.MenuItemBankReconsciliation = New IsstControls.IsstMenu()
        Me.MenuItemAccReports = New IsstControls.IsstMenu()
        Me.MnuDayBookReport = New IsstControls.IsstMenu()
        Me.MnuItemAccoutsBook = New IsstControls.IsstMenu()
        Me.MenuItemAccLedgerReport = New IsstControls.IsstMenu()
        Me.MenuItemTrialBalanceReport = New IsstControls.IsstMenu()
        Me.MnuBalanceSheet = New IsstControls.IsstMenu()
        Me.MnuAccProfitLossReport = New IsstControls.IsstMenu()
        Me.MenuItemCashFlowReport = New IsstControls.IsstMenu()
        Me.MenuItemFundFlowReport = New IsstControls.IsstMenu()
        Me.MenuItemPDCStatus = New IsstControls.IsstMenu()
        Me.MnuLineBalance = New IsstControls.IsstMenu()
        Me.MenuItemBankRegister = New IsstControls.IsstMenu()
        Me.MenuItemReceiptRegister = New IsstControls.IsstMenu()
        Me.MenuItemPaymentRegister = New IsstControls.IsstMenu()
        Me.MnuVATReturns = New IsstControls.IsstMenu()
        Me.MnuExpenseReport = New IsstControls.IsstMenu()
        Me.MnuGSTRReport = New IsstControls.IsstMenu()
        Me.MnuGSTR1Report = New IsstControls.IsstMenu()
        Me.MnuVatRegister = New IsstControls.IsstMenu()
        Me.MnuVatPR = New IsstControls.IsstMenu()
        Me.MnuVAT_SR = New IsstControls.IsstMenu()
        Me.MnuSRR = New IsstControls.IsstMenu()
        Me.MnuPRR = New IsstControls.IsstMenu()
        Me.MnuJRR = New IsstControls.IsstMenu()
        Me.MnuLedgerGroupwiseReport = New IsstControls.IsstMenu()
        Me.MenuItemLedgerGrp = New IsstControls.IsstMenu()
        Me.MenuItemGSTREXPORT = New IsstControls.IsstMenu()
        Me.MenuItemExporttoExcelGSTR1 = New IsstControls.IsstMenu()
        Me.MenuItemExportExcelGSTR2A = New IsstControls.IsstMenu()
        Me.MenuItemExportExcelGSTR2B = New IsstControls.IsstMenu()
        Me.MnuVATExpenseReport = New IsstControls.IsstMenu()
        Me.MenuItemGSTRB2BSummary = New IsstControls.IsstMenu()
        Me.MenuItemB2CSummary = New IsstControls.IsstMenu()
        Me.MnuExportExcel = New IsstControls.IsstMenu()
        Me.MenuItemGSTRBuyerReport = New IsstControls.IsstMenu()
        Me.MenuItemGSTRSellerReport = New IsstControls.IsstMenu()
        Me.MenuItemApproval = New IsstControls.IsstMenu()
        Me.MenuItemQuotationApproval = New IsstControls.IsstMenu()
        Me.MenuItemSalesOrderApproval = New IsstControls.IsstMenu()
        Me.MenuItemPaymentReqApproval = New IsstControls.IsstMenu()
        Me.MenuItemCreditNoteApproval = New IsstControls.IsstMenu()
        Me.MenuItemDebitNoteApproval = New IsstControls.IsstMenu()
        Me.MnuPurOrderApproval = New IsstControls.IsstMenu()
        Me.MnuSalesApproval = New IsstControls.IsstMenu()
        Me.MnuCusAprv = New IsstControls.IsstMenu()
        Me.MenuItemReport = New IsstControls.IsstMenu()
        Me.MenuItemPurchaseMIS = New IsstControls.IsstMenu()
        Me.MenuItemPurchaseOrderStatus = New IsstControls.IsstMenu()
        Me.MenuItemPurchaseOrderReport = New IsstControls.IsstMenu()
        Me.MnuPurchaseRegister = New IsstControls.IsstMenu()
        Me.MnuMnthWisePurchase = New IsstControls.IsstMenu()
        Me.MenuItemSupplierwiseItemPurchase = New IsstControls.IsstMenu()
        Me.MenuItemOutstandingPayments = New IsstControls.IsstMenu()
        Me.MenuItemSupOutBillWise = New IsstControls.IsstMenu()
        Me.MenuItemSupplierInvoiceAgeing = New IsstControls.IsstMenu()
        Me.MenuHSNSum = New IsstControls.IsstMenu()
        Me.MenuItemPurchaseSalesReport = New IsstControls.IsstMenu()
        Me.MnuSOStatus = New IsstControls.IsstMenu()
        Me.MenuItemSalesOrderReport = New IsstControls.IsstMenu()
        Me.MenuItemSalesRegister = New IsstControls.IsstMenu()
        Me.MenuItemMonthWiseSalesRegister = New IsstControls.IsstMenu()
        Me.MenuItemMonthWiseSalesRegisterWithoutReceipt = New IsstControls.IsstMenu()
        Me.MnuMonthwiseProfitLoss = New IsstControls.IsstMenu()
        Me.MnuProfitLossReport = New IsstControls.IsstMenu()
        Me.MenuItemCustOutBillWise = New IsstControls.IsstMenu()
        Me.MenuItemItemGrossWiseProfitReport = New IsstControls.IsstMenu()
        Me.MenuItemOutstandingReceipts = New IsstControls.IsstMenu()
        Me.MenuItemFastMovingItem = New IsstControls.IsstMenu()
        Me.MenuItemCustomerItemDetail = New IsstControls.IsstMenu()
        Me.MenuChartReport = New IsstControls.IsstMenu()
        Me.MnuCategorywiseReport = New IsstControls.IsstMenu()
        Me.MenuItemInvoiceAgeing = New IsstControls.IsstMenu()
        Me.MnuCustPrLs = New IsstControls.IsstMenu()
        Me.mnuHSNSACsummaryReport = New IsstControls.IsstMenu()
        Me.MnuPendingInvoice = New IsstControls.IsstMenu()
        Me.MnuCustomerWiseSales = New IsstControls.IsstMenu()
        Me.MnuCustomerWiseBillDetails = New IsstControls.IsstMenu()
        Me.MnuItemZeroSales = New IsstControls.IsstMenu()
        Me.MnuItemSalesPrint = New IsstControls.IsstMenu()
        Me.MenuItemQuotationReport = New IsstControls.IsstMenu()
        Me.MnuitemPrpductwisetracking = New IsstControls.IsstMenu()
        Me.MnuInvdetails = New IsstControls.IsstMenu()
        Me.MenuItemCustomerOutstandingForPaymentFollowup = New IsstControls.IsstMenu()
        Me.MenuItemCustomerOutstandingForPaymentDetails = New IsstControls.IsstMenu()
        Me.MenuItemInventoryReport = New IsstControls.IsstMenu()
        Me.MenuItemPendingDC = New IsstControls.IsstMenu()
        Me.MenuItemDOAll = New IsstControls.IsstMenu()
        Me.MenuItemPendingDO = New IsstControls.IsstMenu()
        Me.MenuItemMRNReport = New IsstControls.IsstMenu()
        Me.MenuItemMaterialReturnReport = New IsstControls.IsstMenu()
        Me.MenuItemMaterialTransferReport = New IsstControls.IsstMenu()
        Me.MenuItemMaterialTransferRecReport = New IsstControls.IsstMenu()
        Me.MenuItemMaterialIssueReport = New IsstControls.IsstMenu()
        Me.MenuItemBranchwiseStock = New IsstControls.IsstMenu()
        Me.MenuItemItemwiseStock = New IsstControls.IsstMenu()
        Me.MenuItemItemLedger = New IsstControls.IsstMenu()
        Me.MenuItemStockDetail = New IsstControls.IsstMenu()
        Me.MenuItemItemStockValue = New IsstControls.IsstMenu()
        Me.MenuItemAll = New IsstControls.IsstMenu()
        Me.MnuMatReciptDtl = New IsstControls.IsstMenu()
        Me.MnuPendingRep = New IsstControls.IsstMenu()
        Me.MenuItemItemWiseLedgerReport = New IsstControls.IsstMenu()
        Me.MnubillwiseItemDtls = New IsstControls.IsstMenu()
        Me.MenuItemStatementOfAccounts = New IsstControls.IsstMenu()
        Me.MenuItemAccCustomer = New IsstControls.IsstMenu()
        Me.MenuItemAccSupplier = New IsstControls.IsstMenu()
        Me.MenuItemOutstandingSummary = New IsstControls.IsstMenu()
        Me.MenuItemOutCustomer = New IsstControls.IsstMenu()
        Me.MenuItemOutSupplier = New IsstControls.IsstMenu()
        Me.MenuItemCreditDebitReport = New IsstControls.IsstMenu()
        Me.MenuItemLoginHistory = New IsstControls.IsstMenu()
        Me.mnuTLES = New IsstControls.IsstMenu()
        Me.MnuTrackProduct = New IsstControls.IsstMenu()
        Me.Menudis = New IsstControls.IsstMenu()
        Me.MenuPriceList = New IsstControls.IsstMenu()
        Me.Mnuitemcontractdetailsrpt = New IsstControls.IsstMenu()
        Me.MenuItemEInvoiceLogDetail = New IsstControls.IsstMenu()
        Me.MenuItemCustomBillPrint = New IsstControls.IsstMenu()
        Me.MnuDashboard = New IsstControls.IsstMenu()
        Me.MnuMainDashboad = New IsstControls.IsstMenu()
        Me.MenuItemCRM = New IsstControls.IsstMenu()
        Me.MenuItemCRMEventMaster = New IsstControls.IsstMenu()
        Me.MenuItemColdCall = New IsstControls.IsstMenu()
        Me.MenuItemEnquiry = New IsstControls.IsstMenu()
        Me.MenuItemEnquiryQuotation = New IsstControls.IsstMenu()
        Me.MenuItemFollowUp = New IsstControls.IsstMenu()
        Me.MenuItemEnquiryTracking = New IsstControls.IsstMenu()
        Me.MenuItemPromotionalMail = New IsstControls.IsstMenu()
        Me.MnuPromotional = New IsstControls.IsstMenu()
        Me.MenuItemCRMCalendarReminder = New IsstControls.IsstMenu()
        Me.MenuItemScheduleReminder = New IsstControls.IsstMenu()
        Me.MnuCRMDashboard = New IsstControls.IsstMenu()
        Me.MnuEinvitems = New IsstControls.IsstMenu()
        Me.Mnueinvoice = New IsstControls.IsstMenu()
        Me.MnuEway = New IsstControls.IsstMenu()
        Me.MnuEwayDC = New IsstControls.IsstMenu()
        Me.MnuCrNote = New IsstControls.IsstMenu()
        Me.MnuDebitNote = New IsstControls.IsstMenu()
        Me.MenuEwbDetails = New IsstControls.IsstMenu()
        Me.MenuUpdateEInvoiceResponse = New IsstControls.IsstMenu()
        Me.MenuUpdateEWayBillResponse = New IsstControls.IsstMenu()
        Me.MenuUpdateEwayDetailsPortal = New IsstControls.IsstMenu()
        Me.MenuItemutil = New IsstControls.IsstMenu()
        Me.MenuItemBackup = New IsstControls.IsstMenu()
        Me.MenuItemRestoreDB = New IsstControls.IsstMenu()
        Me.MenuItemCalculator = New IsstControls.IsstMenu()
        Me.MenuItemImportMasters = New IsstControls.IsstMenu()
        Me.MnuShortcuts = New IsstControls.IsstMenu()
        Me.MenuItemReportScheduler = New IsstControls.IsstMenu()
        Me.Menupayroll = New IsstControls.IsstMenu()
        Me.MenuItemMailLogStatus = New IsstControls.IsstMenu()
        Me.MenuItemHSNImportReport = New IsstControls.IsstMenu()
        Me.MenuItemFiscalYearUpdate = New IsstControls.IsstMenu()
        Me.MenuItemHelp = New IsstControls.IsstMenu()
        Me.MenuItemUserGuide = New IsstControls.IsstMenu()
        Me.MenuItemContactUs = New IsstControls.IsstMenu()
        Me.MenuItemExit = New IsstControls.IsstMenu()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerLicChk = New System.Windows.Forms.Timer(Me.components)
        Me.LblBlink = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        Me.imgIcon.Images.SetKeyName(1, "orgedit2.png")
        Me.imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        Me.imgIcon.Images.SetKeyName(3, "orangesave.png")
        Me.imgIcon.Images.SetKeyName(4, "orangedel.png")
        Me.imgIcon.Images.SetKeyName(5, "close.png")
        Me.imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        Me.imgIcon.Images.SetKeyName(17, "excel (1).png")
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel1.Text = "Product :"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripStatusLabel2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(135, 17)
        Me.ToolStripStatusLabel2.Text = "Target- Billing Solution"
        Me.ToolStripStatusLabel2.ToolTipText = "Target-Order Module"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(48, 17)
        Me.ToolStripStatusLabel3.Text = "Module :"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(41, 17)
        Me.ToolStripStatusLabel4.Text = "T-POS"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusLabel5.Text = "Login as :"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel7.Text = "Login Time :"
        '
        'ToolStripStatusLabelInTime
        '
        Me.ToolStripStatusLabelInTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabelInTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabelInTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripStatusLabelInTime.Name = "ToolStripStatusLabelInTime"
        Me.ToolStripStatusLabelInTime.Size = New System.Drawing.Size(31, 17)
        Me.ToolStripStatusLabelInTime.Text = "1:36"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel9.Text = "Link To :"
        Me.ToolStripStatusLabel9.Visible = False
        '
        'ToolStripStatusLabelLoginUser
        '
        Me.ToolStripStatusLabelLoginUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabelLoginUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabelLoginUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripStatusLabelLoginUser.Image = CType(resources.GetObject("ToolStripStatusLabelLoginUser.Image"), System.Drawing.Image)
        Me.ToolStripStatusLabelLoginUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabelLoginUser.Name = "ToolStripStatusLabelLoginUser"
        Me.ToolStripStatusLabelLoginUser.Size = New System.Drawing.Size(586, 17)
        Me.ToolStripStatusLabelLoginUser.Spring = True
        Me.ToolStripStatusLabelLoginUser.Text = "Sample User"
        '
        'ToolStripStatusLabelTargetOMLINK
        '
        Me.ToolStripStatusLabelTargetOMLINK.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(154, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ToolStripStatusLabelTargetOMLINK.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabelTargetOMLINK.IsLink = True
        Me.ToolStripStatusLabelTargetOMLINK.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripStatusLabelTargetOMLINK.Name = "ToolStripStatusLabelTargetOMLINK"
        Me.ToolStripStatusLabelTargetOMLINK.Size = New System.Drawing.Size(293, 17)
        Me.ToolStripStatusLabelTargetOMLINK.Spring = True
        Me.ToolStripStatusLabelTargetOMLINK.Text = "ELMEVEX2.0"
        Me.ToolStripStatusLabelTargetOMLINK.Visible = False
        '
        'ToolStripMenu
        '
        Me.ToolStripMenu.AutoSize = False
        Me.ToolStripMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStripMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMenu.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStripMenu.Location = New System.Drawing.Point(0, 165)
        Me.ToolStripMenu.Name = "ToolStripMenu"
        Me.ToolStripMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripMenu.Size = New System.Drawing.Size(1113, 25)
        Me.ToolStripMenu.TabIndex = 5
        Me.ToolStripMenu.Text = "ToolStrip1"
        Me.ToolStripMenu.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'HeaderAdministratorToolStripSplitButton
        '
        Me.HeaderAdministratorToolStripSplitButton.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderAdministratorToolStripSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserRightsToolStripMenuItem, Me.NewUserToolStripMenuItem, Me.ControlCenterToolStripMenuItem, Me.LogOffToolStripMenuItem, Me.TermsAndConditionsToolStripMenuItem})
        Me.HeaderAdministratorToolStripSplitButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderAdministratorToolStripSplitButton.ForeColor = System.Drawing.Color.Black
        Me.HeaderAdministratorToolStripSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HeaderAdministratorToolStripSplitButton.Name = "HeaderAdministratorToolStripSplitButton"
        Me.HeaderAdministratorToolStripSplitButton.Size = New System.Drawing.Size(202, 20)
        Me.HeaderAdministratorToolStripSplitButton.Text = "   Administrator            "
        '
        'UserRightsToolStripMenuItem
        '
        Me.UserRightsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.UserRightsToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserRightsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UserRightsToolStripMenuItem.Name = "UserRightsToolStripMenuItem"
        Me.UserRightsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.UserRightsToolStripMenuItem.Text = "User Rights"
        Me.UserRightsToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UserRightsToolStripMenuItem.ToolTipText = "            User Rights            "
        '
        'NewUserToolStripMenuItem
        '
        Me.NewUserToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.NewUserToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewUserToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.NewUserToolStripMenuItem.Name = "NewUserToolStripMenuItem"
        Me.NewUserToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.NewUserToolStripMenuItem.Text = "New User"
        Me.NewUserToolStripMenuItem.ToolTipText = "            New User            "
        '
        'ControlCenterToolStripMenuItem
        '
        Me.ControlCenterToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ControlCenterToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ControlCenterToolStripMenuItem.Name = "ControlCenterToolStripMenuItem"
        Me.ControlCenterToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ControlCenterToolStripMenuItem.Text = "Control Center"
        Me.ControlCenterToolStripMenuItem.ToolTipText = "            Parameter Configuration            "
        '
        'LogOffToolStripMenuItem
        '
        Me.LogOffToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.LogOffToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogOffToolStripMenuItem.Name = "LogOffToolStripMenuItem"
        Me.LogOffToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.LogOffToolStripMenuItem.Text = "Log Off"
        Me.LogOffToolStripMenuItem.ToolTipText = "            Log Off            "
        '
        'TermsAndConditionsToolStripMenuItem
        '
        Me.TermsAndConditionsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.TermsAndConditionsToolStripMenuItem.Name = "TermsAndConditionsToolStripMenuItem"
        Me.TermsAndConditionsToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.TermsAndConditionsToolStripMenuItem.Text = "Terms And Conditions"
        Me.TermsAndConditionsToolStripMenuItem.ToolTipText = "            Terms And Conditions            "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'HeaderMasterToolStripSplitButton
        '
        Me.HeaderMasterToolStripSplitButton.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderMasterToolStripSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CategoryToolStripMenuItem, Me.ProductToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.CustomerBranchToolStripMenuItem, Me.VendorToolStripMenuItem, Me.UOMToolStripMenuItem, Me.CompanyToolStripMenuItem, Me.BankToolStripMenuItem, Me.TaxToolStripMenuItem})
        Me.HeaderMasterToolStripSplitButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderMasterToolStripSplitButton.ForeColor = System.Drawing.Color.Black
        Me.HeaderMasterToolStripSplitButton.Image = CType(resources.GetObject("HeaderMasterToolStripSplitButton.Image"), System.Drawing.Image)
        Me.HeaderMasterToolStripSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HeaderMasterToolStripSplitButton.Name = "HeaderMasterToolStripSplitButton"
        Me.HeaderMasterToolStripSplitButton.Size = New System.Drawing.Size(180, 20)
        Me.HeaderMasterToolStripSplitButton.Text = "       Master            "
        '
        'CategoryToolStripMenuItem
        '
        Me.CategoryToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CategoryToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CategoryToolStripMenuItem.Name = "CategoryToolStripMenuItem"
        Me.CategoryToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CategoryToolStripMenuItem.Text = "Product category"
        Me.CategoryToolStripMenuItem.ToolTipText = "            Product category            "
        '
        'ProductToolStripMenuItem
        '
        Me.ProductToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ProductToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ProductToolStripMenuItem.Name = "ProductToolStripMenuItem"
        Me.ProductToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ProductToolStripMenuItem.Text = "Product Detail"
        Me.ProductToolStripMenuItem.ToolTipText = "            Product Detail            "
        '
        'CustomerToolStripMenuItem
        '
        Me.CustomerToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CustomerToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerToolStripMenuItem.Name = "CustomerToolStripMenuItem"
        Me.CustomerToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CustomerToolStripMenuItem.Text = "Customer"
        Me.CustomerToolStripMenuItem.ToolTipText = "            Customer            "
        '
        'CustomerBranchToolStripMenuItem
        '
        Me.CustomerBranchToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CustomerBranchToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerBranchToolStripMenuItem.Name = "CustomerBranchToolStripMenuItem"
        Me.CustomerBranchToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CustomerBranchToolStripMenuItem.Text = "Customer Branch"
        Me.CustomerBranchToolStripMenuItem.ToolTipText = "            Customer Branch            "
        '
        'VendorToolStripMenuItem
        '
        Me.VendorToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.VendorToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VendorToolStripMenuItem.Name = "VendorToolStripMenuItem"
        Me.VendorToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.VendorToolStripMenuItem.Text = "Supplier"
        Me.VendorToolStripMenuItem.ToolTipText = "            Supplier            "
        '
        'UOMToolStripMenuItem
        '
        Me.UOMToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.UOMToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UOMToolStripMenuItem.Name = "UOMToolStripMenuItem"
        Me.UOMToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.UOMToolStripMenuItem.Text = "UOM"
        Me.UOMToolStripMenuItem.ToolTipText = "            UOM            "
        '
        'CompanyToolStripMenuItem
        '
        Me.CompanyToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CompanyToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyToolStripMenuItem.Name = "CompanyToolStripMenuItem"
        Me.CompanyToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CompanyToolStripMenuItem.Text = "Company"
        Me.CompanyToolStripMenuItem.ToolTipText = "            Company            "
        '
        'BankToolStripMenuItem
        '
        Me.BankToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BankToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BankToolStripMenuItem.Name = "BankToolStripMenuItem"
        Me.BankToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.BankToolStripMenuItem.Text = "Bank"
        Me.BankToolStripMenuItem.ToolTipText = "            Bank            "
        '
        'TaxToolStripMenuItem
        '
        Me.TaxToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.TaxToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxToolStripMenuItem.Name = "TaxToolStripMenuItem"
        Me.TaxToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.TaxToolStripMenuItem.Text = "Tax"
        Me.TaxToolStripMenuItem.ToolTipText = "            Tax             "
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.SalesOrderToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem31, Me.ToolStripMenuItem32, Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripMenuItem35, Me.ToolStripMenuItem36})
        Me.ToolStripSplitButton1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripSplitButton1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(183, 20)
        Me.ToolStripSplitButton1.Text = "       Transaction      "
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem1.Text = "Quotation"
        Me.ToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripMenuItem1.ToolTipText = "             Quotation            "
        '
        'SalesOrderToolStripMenuItem
        '
        Me.SalesOrderToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SalesOrderToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesOrderToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SalesOrderToolStripMenuItem.Name = "SalesOrderToolStripMenuItem"
        Me.SalesOrderToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SalesOrderToolStripMenuItem.Text = "Sales Order"
        Me.SalesOrderToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.SalesOrderToolStripMenuItem.ToolTipText = "   Sales Order   "
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem2.Text = "Delivery Challan"
        Me.ToolStripMenuItem2.ToolTipText = "             Delivery Challan            "
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem3.Text = "Sales Bill"
        Me.ToolStripMenuItem3.ToolTipText = "             Sales Bill            "
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem4.Text = "Sales Bill Print    "
        Me.ToolStripMenuItem4.ToolTipText = "Sales Bill Print    "
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem31.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem31.Text = "Payment  Receipt"
        Me.ToolStripMenuItem31.ToolTipText = "             Payment  Receipt            "
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem32.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem32.Text = "Credit Note"
        Me.ToolStripMenuItem32.ToolTipText = "             Credit Note            "
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem33.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem33.Text = "Purchase order"
        Me.ToolStripMenuItem33.ToolTipText = "             Purchase order            "
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem34.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem34.Text = "Material Receipt"
        Me.ToolStripMenuItem34.ToolTipText = "            Material Receipt            "
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem35.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem35.Text = "Bill Payment"
        Me.ToolStripMenuItem35.ToolTipText = "             Bill Payment            "
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem36.Text = "Debit Note"
        Me.ToolStripMenuItem36.ToolTipText = "            Debit Note            "
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'HeaderReportToolStripSplitButton
        '
        Me.HeaderReportToolStripSplitButton.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderReportToolStripSplitButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DCToolStripMenuItem, Me.SalesRegisterToolStripMenuItem, Me.PurchaseToolStripMenuItem, Me.OutstandingReceiptsToolStripMenuItem, Me.OutstandingPaymentsToolStripMenuItem, Me.BankStatementToolStripMenuItem, Me.StatementOfAccountToolStripMenuItem, Me.OutStandingSummaryToolStripMenuItem, Me.SalesItemDetialToolStripMenuItem, Me.CustomerItemDetialToolStripMenuItem, Me.StockDetailToolStripMenuItem, Me.PaymentReceiptDetailsToolStripMenuItem, Me.SalesOrderTrackingReportToolStripMenuItem})
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        InitializeComponentPart14()
        InitializeComponentPart15()
        InitializeComponentPart16()
        InitializeComponentPart17()
        InitializeComponentPart18()
        InitializeComponentPart19()
        InitializeComponentPart20()
        InitializeComponentPart21()
        InitializeComponentPart22()
        InitializeComponentPart23()
    End Sub

End Class
End Namespace
