' Lets the Administrator toolbar, the right-click menu and the Report button reach the same
' screens as the main menu. Each handler raises the Click event of the matching main-menu item
' with PerformClick, so each screen's opening code stays in that item's handler. Several handlers
' serve two items at once through their Handles lists. Payment Receipt Details differs: it uses a
' throwaway FrmDisplayShortcuts child and asks its DisplayData to open the screen by menu name.
Namespace ELMEVEX
Partial Public Class MdiMain

    ' The Administrator toolbar's User Rights opens what its main-menu item opens.
    Private Sub UserRightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserRightsToolStripMenuItem.Click
        ' PerformClick runs the main-menu item's own Click handler, so any change to how User
        ' Rights opens belongs there, not here.
        MenuItemUserRights.PerformClick()
    End Sub

    ' The right-click menu's items open what their main-menu items open.
    Private Sub Other_SalesOrder_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Other_SalesOrder_ToolStripMenuItem.Click
        MenuItemSalesOrder.PerformClick()
    End Sub

    Private Sub Other_DeliveryChellan_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Other_DeliveryChellan_ToolStripMenuItem.Click
        MenuItemDeliveryChallan.PerformClick()
    End Sub

    Private Sub Other_SalesBill_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Other_SalesBill_ToolStripMenuItem.Click
        MenuItemSalesBill.PerformClick()
    End Sub

    Private Sub Other_SalesBillPrint_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Other_SalesBillPrint_ToolStripMenuItem.Click
        MnuItemSalesPrint.PerformClick()
    End Sub

    Private Sub Other_PaymentReceipt_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Other_PaymentReceipt_ToolStripMenuItem.Click
        MenuItemPaymentReceipt.PerformClick()
    End Sub

    Private Sub Other_CreditNote_ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Other_CreditNote_ToolStripMenuItem1.Click
        ' The credit-note entry opens the customer item-return screen of
        ' MenuItemItemReturnfromcus.
        MenuItemItemReturnfromcus.PerformClick()
    End Sub

    ' The report items of the right-click menu and of the toolbar's Report button open what their main-menu items open.
    Private Sub ReportDCAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem.Click, ToolStripMenuItemDCAll.Click
        ' One handler covers two items, one per menu. Another entry for the same report only needs
        ' to be added to this Handles list.
        MenuItemDOAll.PerformClick()
    End Sub

    Private Sub ReportPendingDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingDcToolStripMenuItem1.Click, PendingDCToolStripMenuItem.Click
        MenuItemPendingDO.PerformClick()
    End Sub

    Private Sub ReportSalesRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesRegisterToolStripMenuItem1.Click, SalesRegisterToolStripMenuItem.Click
        MenuItemSalesRegister.PerformClick()
    End Sub

    Private Sub ReportOutstandingReceipts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutstandingReceiptsToolStripMenuItem1.Click, OutstandingReceiptsToolStripMenuItem.Click
        MenuItemOutstandingReceipts.PerformClick()
    End Sub

    Private Sub ReportCustomerSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutstandingSummaryToolStripMenuItem1.Click, CustomerSummaryToolStripMenuItem.Click
        MenuItemOutCustomer.PerformClick()
    End Sub

    ''' <summary>
    ''' Unlike most reports here, supplier summary has a single entry, so only one item is handled.
    ''' </summary>
    Private Sub ReportSupplierSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierSummaryToolStripMenuItem.Click
        MenuItemOutSupplier.PerformClick()
    End Sub

    Private Sub ReportCustomerStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatementOfAccountForCustomerToolStripMenuItem1.Click, CustomerToolStripMenuItem1.Click
        MenuItemAccCustomer.PerformClick()
    End Sub

    ''' <summary>
    ''' The Handles list names the item S as it stands. Renaming it in the designer means changing
    ''' it here too.
    ''' </summary>
    Private Sub ReportSupplierStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S.Click
        MenuItemAccSupplier.PerformClick()
    End Sub

    ''' <summary>
    ''' Purchase opens the purchase register through MnuPurchaseRegister.
    ''' </summary>
    Private Sub ReportPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseToolStripMenuItem.Click
        MnuPurchaseRegister.PerformClick()
    End Sub

    Private Sub ReportOutstandingPayments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutstandingPaymentsToolStripMenuItem.Click
        MenuItemOutstandingPayments.PerformClick()
    End Sub

    Private Sub ReportSalesItemDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesItemDetialToolStripMenuItem.Click
        ' Sales item detail opens the screen of MenuItemFastMovingItem.
        MenuItemFastMovingItem.PerformClick()
    End Sub

    Private Sub ReportCustomerItemDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerItemDetialToolStripMenuItem.Click
        MenuItemCustomerItemDetail.PerformClick()
    End Sub

    Private Sub ReportSalesOrderTracking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SORToolStripMenuItem.Click
        MenuItemSalesOrderReport.PerformClick()
    End Sub

    Private Sub ReportStockDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockDetailToolStripMenuItem.Click
        MenuItemStockDetail.PerformClick()
    End Sub

    ' Payment Receipt Details has no main-menu item: both open what DisplayData's MenuItemPaymentReceiptDetail opens.
    Private Sub ReportPaymentReceiptDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentReceiptDetailsToolStripMenuItem1.Click, PaymentReceiptDetailsToolStripMenuItem.Click
        ' The helper form is made a child of this MDI form before DisplayData is called with the
        ' menu name as a string.
        Dim ShortCut As New FrmDisplayShortcuts
        ShortCut.MdiParent = Me
        ShortCut.DisplayData("MenuItemPaymentReceiptDetail")
        ' It is disposed as soon as DisplayData returns. The shown code never shows it, so it
        ' serves only to run DisplayData.
        ShortCut.Dispose()
    End Sub

    ' A bank statement is the ledger book of a bank ledger.
    Private Sub ReportBankStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankStatementToolStripMenuItem.Click
        MenuItemAccLedgerReport.PerformClick()
    End Sub

End Class
End Namespace
