Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemItemwiseStock As IsstControls.IsstMenu
    Friend WithEvents MenuItemItemLedger As IsstControls.IsstMenu
    Friend WithEvents MenuItemItemStockValue As IsstControls.IsstMenu
    Friend WithEvents MenuItemOPBranchWise As IsstControls.IsstMenu
    Friend WithEvents MenuItemOpeningSerial As IsstControls.IsstMenu
    Friend WithEvents MenuItemCreditNoteApproval As IsstControls.IsstMenu
    Friend WithEvents MenuItemDebitNoteApproval As IsstControls.IsstMenu
    Friend WithEvents MenuItemPDCStatus As IsstControls.IsstMenu
    Friend WithEvents MnuMatReciptDtl As IsstControls.IsstMenu
    Friend WithEvents mnuTLES As IsstControls.IsstMenu
    Friend WithEvents MnuTrackProduct As IsstControls.IsstMenu
    Friend WithEvents MenuItemDOAll As IsstControls.IsstMenu
    Friend WithEvents MenuItemPendingDO As IsstControls.IsstMenu
    Friend WithEvents MnuLineBalance As IsstControls.IsstMenu
    Friend WithEvents MenuItemItemWiseLedgerReport As IsstControls.IsstMenu
    Friend WithEvents MnuWarehouse As IsstControls.IsstMenu
    Friend WithEvents MenuItemCustOutBillWise As IsstControls.IsstMenu
    Friend WithEvents MenuItemItemGrossWiseProfitReport As IsstControls.IsstMenu
    Friend WithEvents MnuBundleMst As IsstControls.IsstMenu
    Friend WithEvents MenuItemSupOutBillWise As IsstControls.IsstMenu
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuItemItemReturnfromcus As IsstControls.IsstMenu
    Friend WithEvents MnuExpenseReport As IsstControls.IsstMenu
    Friend WithEvents MnuCategorywiseReport As IsstControls.IsstMenu
    Friend WithEvents MnuLedgerGroupwiseReport As IsstControls.IsstMenu
    Friend WithEvents MnuSOStatus As IsstControls.IsstMenu
    Friend WithEvents MnuCusMaster As IsstControls.IsstMenu
    Friend WithEvents MnuSuppMaster As IsstControls.IsstMenu
    Friend WithEvents MenuItemImportMasters As IsstControls.IsstMenu
    Friend WithEvents MnuVatPR As IsstControls.IsstMenu
    Friend WithEvents MnuChgPwrd As IsstControls.IsstMenu
    Friend WithEvents MnuVAT_SR As IsstControls.IsstMenu
    Friend WithEvents MnuPI As IsstControls.IsstMenu
    Friend WithEvents MnuShortcuts As IsstControls.IsstMenu
    Friend WithEvents MdiMnu As IsstControls.IsstMenu
    Friend WithEvents MenuItem1 As IsstControls.IsstMenu
    Friend WithEvents MenuItemBankRegister As IsstControls.IsstMenu
    Friend WithEvents MenuItemReceiptRegister As IsstControls.IsstMenu
    Friend WithEvents MenuItemPaymentRegister As IsstControls.IsstMenu
    Friend WithEvents MnuSRR As IsstControls.IsstMenu
    Friend WithEvents MnuPRR As IsstControls.IsstMenu
End Class
End Namespace
