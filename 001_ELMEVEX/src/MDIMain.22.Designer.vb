Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemQuotationApproval As IsstControls.IsstMenu
    Friend WithEvents MenuItemSalesOrderApproval As IsstControls.IsstMenu
    Friend WithEvents MenuItemPaymentReqApproval As IsstControls.IsstMenu
    Friend WithEvents MenuItemPaymentRequest As IsstControls.IsstMenu
    Friend WithEvents MenuItemSalesManMaster As IsstControls.IsstMenu
    Friend WithEvents MenuItemBankReconsciliation As IsstControls.IsstMenu
    Friend WithEvents MenuItemProductPriceUpdate As IsstControls.IsstMenu
    Friend WithEvents MenuItemCustomerLog As IsstControls.IsstMenu
    Friend WithEvents MenuItemMaterialReturn As IsstControls.IsstMenu
    Friend WithEvents MenuItemTransfer As IsstControls.IsstMenu
    Friend WithEvents MenuItemTransferReceipt As IsstControls.IsstMenu
    Friend WithEvents MenuItemLoginHistory As IsstControls.IsstMenu
    Friend WithEvents MenuItemInventory As IsstControls.IsstMenu
    Friend WithEvents MenuItemStockReceonciliation As IsstControls.IsstMenu
    Friend WithEvents MenuItemDealerCommission As IsstControls.IsstMenu
    Friend WithEvents MenuItemDCReturn As IsstControls.IsstMenu
    Friend WithEvents MenuItemAccReports As IsstControls.IsstMenu
    Friend WithEvents MenuItemBrand As IsstControls.IsstMenu
    Friend WithEvents MenuItemMOQ As IsstControls.IsstMenu
    Friend WithEvents MenuItemAccLedgerReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemTrialBalanceReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemCashFlowReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemFundFlowReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemHelp As IsstControls.IsstMenu
    Friend WithEvents MenuItemUserGuide As IsstControls.IsstMenu
    Friend WithEvents MenuItemContactUs As IsstControls.IsstMenu
    Friend WithEvents MenuItemRestoreDB As IsstControls.IsstMenu
    Friend WithEvents MenuItemCalculator As IsstControls.IsstMenu
    Friend WithEvents MenuItemPurchaseSalesReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemInventoryReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemPurchaseOrderReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemPurchaseOrderStatus As IsstControls.IsstMenu
    Friend WithEvents MenuItemFastMovingItem As IsstControls.IsstMenu
    Friend WithEvents MenuItemSupplierwiseItemPurchase As IsstControls.IsstMenu
    Friend WithEvents MenuItemMRNReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemMaterialReturnReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemMaterialTransferReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemMaterialTransferRecReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemMaterialIssueReport As IsstControls.IsstMenu
    Friend WithEvents MenuItemBranchwiseStock As IsstControls.IsstMenu
End Class
End Namespace
