Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemAdmin As IsstControls.IsstMenu
    Friend WithEvents MenuItemUserRights As IsstControls.IsstMenu
    Friend WithEvents MenuItemNewUser As IsstControls.IsstMenu
    Friend WithEvents MenuItemControlCenter As IsstControls.IsstMenu
    Friend WithEvents MenuItemLogOff As IsstControls.IsstMenu
    Friend WithEvents MenuItemTermsAndCondition As IsstControls.IsstMenu
    Friend WithEvents MenuItemMaster As IsstControls.IsstMenu
    Friend WithEvents MenuItemProductCategory As IsstControls.IsstMenu
    Friend WithEvents MenuItemCustomerBranch As IsstControls.IsstMenu
    Friend WithEvents MenuItemUOM As IsstControls.IsstMenu
    Friend WithEvents MenuItemCompany As IsstControls.IsstMenu
    Friend WithEvents MenuItemCompanyLog As IsstControls.IsstMenu
    Friend WithEvents MenuItemTax As IsstControls.IsstMenu
    Friend WithEvents MenuItemTransaction As IsstControls.IsstMenu
    Friend WithEvents MenuItemQuotation As IsstControls.IsstMenu
    Friend WithEvents MenuItemDeliveryChallan As IsstControls.IsstMenu
    Friend WithEvents MenuItemSalesBill As IsstControls.IsstMenu
    Friend WithEvents MenuItemPaymentReceipt As IsstControls.IsstMenu
    Friend WithEvents MenuItemCreditNote As IsstControls.IsstMenu
    Friend WithEvents MenuItemMaterialReceipt As IsstControls.IsstMenu
    Friend WithEvents MenuItemDebitNote As IsstControls.IsstMenu
    Friend WithEvents MenuItemReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemSalesRegister As IsstControls.IsstMenu
    Friend WithEvents MenuItemOutstandingReceipts As IsstControls.IsstMenu
    Friend WithEvents MenuItemOutstandingPayments As IsstControls.IsstMenu
    Friend WithEvents MenuItemStatementOfAccounts As IsstControls.IsstMenu
    Friend WithEvents MenuItemOutstandingSummary As IsstControls.IsstMenu
    Friend WithEvents MenuItemCustomerItemDetail As IsstControls.IsstMenu
    Friend WithEvents MenuItemStockDetail As IsstControls.IsstMenu
    Friend WithEvents MenuItemPurchaseOrder As IsstControls.IsstMenu
    Friend WithEvents MenuItemAll As IsstControls.IsstMenu
    Friend WithEvents MenuItemPendingDC As IsstControls.IsstMenu
    Friend WithEvents MenuItemAccCustomer As IsstControls.IsstMenu
    Friend WithEvents MenuItemAccSupplier As IsstControls.IsstMenu
    Friend WithEvents MenuItemOutCustomer As IsstControls.IsstMenu
    Friend WithEvents MenuItemOutSupplier As IsstControls.IsstMenu
    Friend WithEvents MenuItemProductDetail As IsstControls.IsstMenu
    Friend WithEvents MenuItemutil As IsstControls.IsstMenu
    Friend WithEvents MenuItemBackup As IsstControls.IsstMenu
    Friend WithEvents MenuItemDCCancellation As IsstControls.IsstMenu
    Friend WithEvents MenuItemInvoiceCancellation As IsstControls.IsstMenu
End Class
End Namespace
