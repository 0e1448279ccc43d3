Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuJRR As IsstControls.IsstMenu
    Friend WithEvents MenuItemLedgerGrp As IsstControls.IsstMenu
    Friend WithEvents MnuCity As IsstControls.IsstMenu
    Friend WithEvents MnuVATReturns As IsstControls.IsstMenu
    Friend WithEvents MnuVATExpenseReport As IsstControls.IsstMenu
    Friend WithEvents MnuGSTRReport As IsstControls.IsstMenu
    Friend WithEvents MnuGSTR1Report As IsstControls.IsstMenu
    Friend WithEvents MenuItemReportScheduler As IsstControls.IsstMenu
    Friend WithEvents MenuItemCRM As IsstControls.IsstMenu
    Friend WithEvents MenuItemColdCall As IsstControls.IsstMenu
    Friend WithEvents MenuItemEnquiry As IsstControls.IsstMenu
    Friend WithEvents MenuItemEnquiryQuotation As IsstControls.IsstMenu
    Friend WithEvents MenuItemFollowUp As IsstControls.IsstMenu
    Friend WithEvents MnuPendingRep As IsstControls.IsstMenu
    Friend WithEvents MenuItemEnquiryTracking As IsstControls.IsstMenu
    Friend WithEvents MenuItemCRMEventMaster As IsstControls.IsstMenu
    Friend WithEvents MenuItemSales As IsstControls.IsstMenu
    Friend WithEvents MenuItemPurchaseMIS As IsstControls.IsstMenu
    Friend WithEvents MenuItemInvoiceAgeing As IsstControls.IsstMenu
    Friend WithEvents MenuItemInvoiceAgeSlab As IsstControls.IsstMenu
    Friend WithEvents MenuItemPromotionalMail As IsstControls.IsstMenu
    Friend WithEvents MenuItemSupplierInvoiceAgeing As IsstControls.IsstMenu
    Friend WithEvents MenuItemCRMCalendarReminder As IsstControls.IsstMenu
    Friend WithEvents MenuItemScheduleReminder As IsstControls.IsstMenu
    Friend WithEvents MenuItemGSTRB2BSummary As IsstControls.IsstMenu
    Friend WithEvents MenuItemB2CSummary As IsstControls.IsstMenu
    Friend WithEvents MnuCRMDashboard As IsstControls.IsstMenu
    Friend WithEvents MnuPurOrderApproval As IsstControls.IsstMenu
    Friend WithEvents MnuSalesApproval As IsstControls.IsstMenu
    Friend WithEvents MenuChartReport As IsstControls.IsstMenu
    Friend WithEvents MnuMainDashboad As IsstControls.IsstMenu
    Friend WithEvents MenuItemUpdateCustomerStatus As IsstControls.IsstMenu
    Friend WithEvents MenuItemCollectionSlip As IsstControls.IsstMenu
    Friend WithEvents MenuItemUpdateCustomerMaster As IsstControls.IsstMenu
    Friend WithEvents MnuExecuteQry As IsstControls.IsstMenu
    Friend WithEvents TimerLicChk As System.Windows.Forms.Timer

    Friend WithEvents MnuPromotional As IsstControls.IsstMenu
    Friend WithEvents Menupayroll As IsstControls.IsstMenu
    Friend WithEvents MnuExportExcel As IsstControls.IsstMenu
    Friend WithEvents MenuItemGSTRBuyerReport As IsstControls.IsstMenu
End Class
End Namespace
