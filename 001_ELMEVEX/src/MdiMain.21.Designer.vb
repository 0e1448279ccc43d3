Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemMonthWiseSalesRegister As IsstControls.IsstMenu
    Friend WithEvents MenuItemSalesOrder As IsstControls.IsstMenu
    Friend WithEvents MenuItemSalesOrderClose As IsstControls.IsstMenu
    Friend WithEvents MenuItemSalesOrderReport As IsstControls.IsstMenu
    Friend WithEvents Other_SalesOrder_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesOrderTrackingReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemAccounts As IsstControls.IsstMenu
    Friend WithEvents MenuItemExit As IsstControls.IsstMenu
    Friend WithEvents MenuItemCustomer As IsstControls.IsstMenu
    Friend WithEvents MenuItemGroup As IsstControls.IsstMenu
    Friend WithEvents MenuItemPurchaseBill As IsstControls.IsstMenu
    Friend WithEvents MenuItemAccPayment As IsstControls.IsstMenu
    Friend WithEvents MnuDayBookReport As IsstControls.IsstMenu
    Friend WithEvents MnuPurchaseRegister As IsstControls.IsstMenu
    Friend WithEvents MnuItemAccoutsBook As IsstControls.IsstMenu
    Friend WithEvents MnuVatRegister As IsstControls.IsstMenu
    Friend WithEvents MnuMnthWisePurchase As IsstControls.IsstMenu
    Friend WithEvents MnuProfitLossReport As IsstControls.IsstMenu
    Friend WithEvents MnuMonthwiseProfitLoss As IsstControls.IsstMenu
    Friend WithEvents MnuAccProfitLossReport As IsstControls.IsstMenu
    Friend WithEvents MnuContra As IsstControls.IsstMenu
    Friend WithEvents MenuItemCurrency As IsstControls.IsstMenu
    Friend WithEvents MenuItemJournal As IsstControls.IsstMenu
    Friend WithEvents MnuDashboard As IsstControls.IsstMenu
    Friend WithEvents MenuItemTemplate As IsstControls.IsstMenu
    Friend WithEvents MenuItemPromotional As IsstControls.IsstMenu
    Friend WithEvents MnuBalanceSheet As IsstControls.IsstMenu
    Friend WithEvents MenuItemBranch As IsstControls.IsstMenu
    Friend WithEvents MenuItemBranchLog As IsstControls.IsstMenu
    Friend WithEvents MenuItemDepartment As IsstControls.IsstMenu
    Friend WithEvents MenuItemDesignation As IsstControls.IsstMenu
    Friend WithEvents MenuItemApproval As IsstControls.IsstMenu
End Class
End Namespace
