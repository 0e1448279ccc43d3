Namespace ELMEVEX
    Partial Class MdiMain
        Inherits System.Windows.Forms.Form

        Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem29 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItemDCAll As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents StatementOfAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents CustomerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents S As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents OutStandingSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents CustomerSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents SupplierSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents SalesItemDetialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents CustomerItemDetialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents StockDetailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents PendingDCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents Other_DeliveryChellan_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents Other_SalesBill_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents Other_PaymentReceipt_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents Other_CreditNote_ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
        Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents AllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents PendingDcToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents SalesRegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents OutstandingReceiptsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents OutstandingSummaryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents StatementOfAccountForCustomerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents PaymentReceiptDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents Other_SalesBillPrint_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents PaymentReceiptDetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    End Class
End Namespace
