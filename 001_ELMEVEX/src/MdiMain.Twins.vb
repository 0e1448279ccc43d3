Namespace ELMEVEX
Partial Public Class MdiMain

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
        MenuItemItemReturnfromcus.PerformClick()
    End Sub

End Class
End Namespace
