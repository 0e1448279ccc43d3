Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    '    It can be modified using the Windows Form Designer.  
    '    Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MdiMain))
        Me.HeaderReportToolStripSplitButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderReportToolStripSplitButton.ForeColor = System.Drawing.Color.Black
        Me.HeaderReportToolStripSplitButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HeaderReportToolStripSplitButton.Name = "HeaderReportToolStripSplitButton"
        Me.HeaderReportToolStripSplitButton.Size = New System.Drawing.Size(168, 20)
        Me.HeaderReportToolStripSplitButton.Text = "         Report        "
        Me.HeaderReportToolStripSplitButton.ToolTipText = "             Report        "
        '
        'DCToolStripMenuItem
        '
        Me.DCToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.DCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemDCAll, Me.PendingDCToolStripMenuItem})
        Me.DCToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DCToolStripMenuItem.Name = "DCToolStripMenuItem"
        Me.DCToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.DCToolStripMenuItem.Text = "Delivery challan "
        Me.DCToolStripMenuItem.ToolTipText = "            Delivery challan            "
        '
        'ToolStripMenuItemDCAll
        '
        Me.ToolStripMenuItemDCAll.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItemDCAll.Name = "ToolStripMenuItemDCAll"
        Me.ToolStripMenuItemDCAll.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripMenuItemDCAll.Text = "All"
        Me.ToolStripMenuItemDCAll.ToolTipText = "            All            "
        '
        'PendingDCToolStripMenuItem
        '
        Me.PendingDCToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.PendingDCToolStripMenuItem.Name = "PendingDCToolStripMenuItem"
        Me.PendingDCToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.PendingDCToolStripMenuItem.Text = "Pending DC"
        Me.PendingDCToolStripMenuItem.ToolTipText = "            Pending DC            "
        '
        'SalesRegisterToolStripMenuItem
        '
        Me.SalesRegisterToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SalesRegisterToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesRegisterToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SalesRegisterToolStripMenuItem.Name = "SalesRegisterToolStripMenuItem"
        Me.SalesRegisterToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SalesRegisterToolStripMenuItem.Text = "Sales  Register"
        Me.SalesRegisterToolStripMenuItem.ToolTipText = "            Sales  Register            "
        '
        'PurchaseToolStripMenuItem
        '
        Me.PurchaseToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.PurchaseToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurchaseToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PurchaseToolStripMenuItem.Name = "PurchaseToolStripMenuItem"
        Me.PurchaseToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.PurchaseToolStripMenuItem.Text = "Purchase"
        Me.PurchaseToolStripMenuItem.ToolTipText = "            Purchase            "
        '
        'OutstandingReceiptsToolStripMenuItem
        '
        Me.OutstandingReceiptsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.OutstandingReceiptsToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutstandingReceiptsToolStripMenuItem.Name = "OutstandingReceiptsToolStripMenuItem"
        Me.OutstandingReceiptsToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.OutstandingReceiptsToolStripMenuItem.Text = "Outstanding - Receipts"
        Me.OutstandingReceiptsToolStripMenuItem.ToolTipText = "            Outstanding - Receipts            "
        '
        'OutstandingPaymentsToolStripMenuItem
        '
        Me.OutstandingPaymentsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.OutstandingPaymentsToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutstandingPaymentsToolStripMenuItem.Name = "OutstandingPaymentsToolStripMenuItem"
        Me.OutstandingPaymentsToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.OutstandingPaymentsToolStripMenuItem.Text = "Outstanding - Payments"
        Me.OutstandingPaymentsToolStripMenuItem.ToolTipText = "            Outstanding - Payments            "
        '
        'BankStatementToolStripMenuItem
        '
        Me.BankStatementToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BankStatementToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BankStatementToolStripMenuItem.Name = "BankStatementToolStripMenuItem"
        Me.BankStatementToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.BankStatementToolStripMenuItem.Text = "Bank Statement"
        Me.BankStatementToolStripMenuItem.ToolTipText = "            Bank Statement            "
        '
        'StatementOfAccountToolStripMenuItem
        '
        Me.StatementOfAccountToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.StatementOfAccountToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomerToolStripMenuItem1, Me.S})
        Me.StatementOfAccountToolStripMenuItem.Name = "StatementOfAccountToolStripMenuItem"
        Me.StatementOfAccountToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.StatementOfAccountToolStripMenuItem.Text = "Statement Of Account"
        Me.StatementOfAccountToolStripMenuItem.ToolTipText = "            Statement Of Account            "
        '
        'CustomerToolStripMenuItem1
        '
        Me.CustomerToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomerToolStripMenuItem1.Name = "CustomerToolStripMenuItem1"
        Me.CustomerToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.CustomerToolStripMenuItem1.Text = "Customer"
        Me.CustomerToolStripMenuItem1.ToolTipText = "            Customer            "
        '
        'S
        '
        Me.S.BackColor = System.Drawing.SystemColors.Control
        Me.S.Name = "S"
        Me.S.Size = New System.Drawing.Size(138, 22)
        Me.S.Text = "Supplier"
        Me.S.ToolTipText = "            Supplier            "
        '
        'OutStandingSummaryToolStripMenuItem
        '
        Me.OutStandingSummaryToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.OutStandingSummaryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomerSummaryToolStripMenuItem, Me.SupplierSummaryToolStripMenuItem})
        Me.OutStandingSummaryToolStripMenuItem.Name = "OutStandingSummaryToolStripMenuItem"
        Me.OutStandingSummaryToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.OutStandingSummaryToolStripMenuItem.Text = "OutStanding Summary"
        Me.OutStandingSummaryToolStripMenuItem.ToolTipText = "            OutStanding Summary            "
        '
        'CustomerSummaryToolStripMenuItem
        '
        Me.CustomerSummaryToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CustomerSummaryToolStripMenuItem.Name = "CustomerSummaryToolStripMenuItem"
        Me.CustomerSummaryToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.CustomerSummaryToolStripMenuItem.Text = "Customer"
        Me.CustomerSummaryToolStripMenuItem.ToolTipText = "            Customer            "
        '
        'SupplierSummaryToolStripMenuItem
        '
        Me.SupplierSummaryToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SupplierSummaryToolStripMenuItem.Name = "SupplierSummaryToolStripMenuItem"
        Me.SupplierSummaryToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.SupplierSummaryToolStripMenuItem.Text = "Supplier"
        Me.SupplierSummaryToolStripMenuItem.ToolTipText = "            Supplier            "
        '
        'SalesItemDetialToolStripMenuItem
        '
        Me.SalesItemDetialToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SalesItemDetialToolStripMenuItem.Name = "SalesItemDetialToolStripMenuItem"
        Me.SalesItemDetialToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SalesItemDetialToolStripMenuItem.Text = "Sales Item Detail"
        Me.SalesItemDetialToolStripMenuItem.ToolTipText = "            Sales Item Detail            "
        '
        'CustomerItemDetialToolStripMenuItem
        '
        Me.CustomerItemDetialToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.CustomerItemDetialToolStripMenuItem.Name = "CustomerItemDetialToolStripMenuItem"
        Me.CustomerItemDetialToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.CustomerItemDetialToolStripMenuItem.Text = "Customer Item Detail"
        Me.CustomerItemDetialToolStripMenuItem.ToolTipText = "            Customer Item Detail            "
        '
        'StockDetailToolStripMenuItem
        '
        Me.StockDetailToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.StockDetailToolStripMenuItem.Name = "StockDetailToolStripMenuItem"
        Me.StockDetailToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.StockDetailToolStripMenuItem.Text = "Stock Detail"
        Me.StockDetailToolStripMenuItem.ToolTipText = "            Stock Detail            "
        '
        'PaymentReceiptDetailsToolStripMenuItem
        '
        Me.PaymentReceiptDetailsToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.PaymentReceiptDetailsToolStripMenuItem.Name = "PaymentReceiptDetailsToolStripMenuItem"
        Me.PaymentReceiptDetailsToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.PaymentReceiptDetailsToolStripMenuItem.Text = "Payment Receipt Details"
        Me.PaymentReceiptDetailsToolStripMenuItem.ToolTipText = "            Stock Detail            "
        '
        'SalesOrderTrackingReportToolStripMenuItem
        '
        Me.SalesOrderTrackingReportToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SalesOrderTrackingReportToolStripMenuItem.Name = "SalesOrderTrackingReportToolStripMenuItem"
        Me.SalesOrderTrackingReportToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.SalesOrderTrackingReportToolStripMenuItem.Text = "Sales Order Tracking Report"
        Me.SalesOrderTrackingReportToolStripMenuItem.ToolTipText = "            Sales Order Tracking Report            "
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'ExitToolStripButton
        '
        Me.ExitToolStripButton.BackColor = System.Drawing.SystemColors.Control
        Me.ExitToolStripButton.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitToolStripButton.ForeColor = System.Drawing.Color.DarkRed
        Me.ExitToolStripButton.Image = CType(resources.GetObject("ExitToolStripButton.Image"), System.Drawing.Image)
        Me.ExitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitToolStripButton.Name = "ExitToolStripButton"
        Me.ExitToolStripButton.Size = New System.Drawing.Size(144, 20)
        Me.ExitToolStripButton.Text = "           Exit           "
        Me.ExitToolStripButton.ToolTipText = "             Exit            "
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem6.Text = "Product category"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem7.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem7.Text = "Product Detail"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem8.Text = "Customer"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem9.Text = "Customer Branch"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem10.Text = "Vendor "
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem11.Text = "UOM"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem12.Text = "Company"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem13.Text = "Bank"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem14.Text = "Tax"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem15.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem15.Text = "Quotation"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem16.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem16.Text = "Delivery Challan"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem17.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem17.Text = "Sales Bill"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem18.Text = "Payment  Received"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem19.Text = "Credit Note"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem20.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem20.Text = "Purchase order"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem21.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem21.Text = "Material Received"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem22.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem22.Text = "Payment to party"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(215, 22)
        Me.ToolStripMenuItem23.Text = "Debit Note"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem24.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem24.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem24.Text = "Delivery challan "
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem25.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem25.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem25.Text = "Sales  Register"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem26.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem26.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem26.Text = "Purchase Register"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem27.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem27.Text = "Stock Register"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem28.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem28.Text = "Receivable (Customer)"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem29.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(238, 22)
        Me.ToolStripMenuItem29.Text = "Payable     ( Supplier)"
        '
        'Other_DeliveryChellan_ToolStripMenuItem
        '
        Me.Other_DeliveryChellan_ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Other_DeliveryChellan_ToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_DeliveryChellan_ToolStripMenuItem.Name = "Other_DeliveryChellan_ToolStripMenuItem"
        Me.Other_DeliveryChellan_ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.Other_DeliveryChellan_ToolStripMenuItem.Text = "Delivery Challan"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(184, 6)
        '
        'Other_SalesBill_ToolStripMenuItem
        '
        Me.Other_SalesBill_ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Other_SalesBill_ToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_SalesBill_ToolStripMenuItem.Name = "Other_SalesBill_ToolStripMenuItem"
        Me.Other_SalesBill_ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.Other_SalesBill_ToolStripMenuItem.Text = "Sales Bill"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(184, 6)
        '
        'Other_PaymentReceipt_ToolStripMenuItem
        '
        Me.Other_PaymentReceipt_ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Other_PaymentReceipt_ToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_PaymentReceipt_ToolStripMenuItem.Name = "Other_PaymentReceipt_ToolStripMenuItem"
        Me.Other_PaymentReceipt_ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.Other_PaymentReceipt_ToolStripMenuItem.Text = "Payment  Receipt"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(184, 6)
        '
        'Other_CreditNote_ToolStripMenuItem1
        '
        Me.Other_CreditNote_ToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Other_CreditNote_ToolStripMenuItem1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_CreditNote_ToolStripMenuItem1.Name = "Other_CreditNote_ToolStripMenuItem1"
        Me.Other_CreditNote_ToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.Other_CreditNote_ToolStripMenuItem1.Text = "Credit Note"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Other_SalesOrder_ToolStripMenuItem, Me.ToolStripSeparator18, Me.Other_DeliveryChellan_ToolStripMenuItem, Me.ToolStripSeparator7, Me.Other_SalesBill_ToolStripMenuItem, Me.ToolStripSeparator8, Me.Other_SalesBillPrint_ToolStripMenuItem, Me.ToolStripSeparator16, Me.Other_PaymentReceipt_ToolStripMenuItem, Me.ToolStripSeparator9, Me.Other_CreditNote_ToolStripMenuItem1, Me.ToolStripSeparator10, Me.ToolStripMenuItem5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 194)
        '
        'Other_SalesOrder_ToolStripMenuItem
        '
        Me.Other_SalesOrder_ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Other_SalesOrder_ToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_SalesOrder_ToolStripMenuItem.Name = "Other_SalesOrder_ToolStripMenuItem"
        Me.Other_SalesOrder_ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.Other_SalesOrder_ToolStripMenuItem.Text = "Sales Order"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(184, 6)
        '
        'Other_SalesBillPrint_ToolStripMenuItem
        '
        Me.Other_SalesBillPrint_ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Other_SalesBillPrint_ToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Other_SalesBillPrint_ToolStripMenuItem.Name = "Other_SalesBillPrint_ToolStripMenuItem"
        Me.Other_SalesBillPrint_ToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.Other_SalesBillPrint_ToolStripMenuItem.Text = "Sales Bill Print"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(184, 6)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(184, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem30, Me.ToolStripSeparator11, Me.SalesRegisterToolStripMenuItem1, Me.ToolStripSeparator12, Me.OutstandingReceiptsToolStripMenuItem1, Me.ToolStripSeparator13, Me.OutstandingSummaryToolStripMenuItem1, Me.ToolStripSeparator14, Me.StatementOfAccountForCustomerToolStripMenuItem1, Me.ToolStripSeparator17, Me.PaymentReceiptDetailsToolStripMenuItem1, Me.ToolStripSeparator19, Me.SORToolStripMenuItem})
        Me.ToolStripMenuItem5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem5.Text = "Report"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripMenuItem30.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllToolStripMenuItem, Me.ToolStripSeparator15, Me.PendingDcToolStripMenuItem1})
        Me.ToolStripMenuItem30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(293, 22)
        Me.ToolStripMenuItem30.Text = "Delivery Chellan"
        '
        'AllToolStripMenuItem
        '
        Me.AllToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AllToolStripMenuItem.Name = "AllToolStripMenuItem"
        Me.AllToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.AllToolStripMenuItem.Text = "All"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(143, 6)
        '
        'PendingDcToolStripMenuItem1
        '
        Me.PendingDcToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PendingDcToolStripMenuItem1.Name = "PendingDcToolStripMenuItem1"
        Me.PendingDcToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.PendingDcToolStripMenuItem1.Text = "Pending Dc"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(290, 6)
        '
        'SalesRegisterToolStripMenuItem1
        '
        Me.SalesRegisterToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SalesRegisterToolStripMenuItem1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesRegisterToolStripMenuItem1.Name = "SalesRegisterToolStripMenuItem1"
        Me.SalesRegisterToolStripMenuItem1.Size = New System.Drawing.Size(293, 22)
        Me.SalesRegisterToolStripMenuItem1.Text = "Sales Register"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(290, 6)
        '
        'OutstandingReceiptsToolStripMenuItem1
        '
        Me.OutstandingReceiptsToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OutstandingReceiptsToolStripMenuItem1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutstandingReceiptsToolStripMenuItem1.Name = "OutstandingReceiptsToolStripMenuItem1"
        Me.OutstandingReceiptsToolStripMenuItem1.Size = New System.Drawing.Size(293, 22)
        Me.OutstandingReceiptsToolStripMenuItem1.Text = "Outstanding Receipts"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(290, 6)
        '
        'OutstandingSummaryToolStripMenuItem1
        '
        Me.OutstandingSummaryToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OutstandingSummaryToolStripMenuItem1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutstandingSummaryToolStripMenuItem1.Name = "OutstandingSummaryToolStripMenuItem1"
        Me.OutstandingSummaryToolStripMenuItem1.Size = New System.Drawing.Size(293, 22)
        Me.OutstandingSummaryToolStripMenuItem1.Text = "Outstanding Summary"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(290, 6)
        '
        'StatementOfAccountForCustomerToolStripMenuItem1
        '
        Me.StatementOfAccountForCustomerToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StatementOfAccountForCustomerToolStripMenuItem1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatementOfAccountForCustomerToolStripMenuItem1.Name = "StatementOfAccountForCustomerToolStripMenuItem1"
        Me.StatementOfAccountForCustomerToolStripMenuItem1.Size = New System.Drawing.Size(293, 22)
        Me.StatementOfAccountForCustomerToolStripMenuItem1.Text = "Statement Of Account (Customer)"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(290, 6)
        '
        'PaymentReceiptDetailsToolStripMenuItem1
        '
        Me.PaymentReceiptDetailsToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PaymentReceiptDetailsToolStripMenuItem1.Name = "PaymentReceiptDetailsToolStripMenuItem1"
        Me.PaymentReceiptDetailsToolStripMenuItem1.Size = New System.Drawing.Size(293, 22)
        Me.PaymentReceiptDetailsToolStripMenuItem1.Text = "Payment Receipt Details"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(290, 6)
        '
        'SORToolStripMenuItem
        '
        Me.SORToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SORToolStripMenuItem.Name = "SORToolStripMenuItem"
        Me.SORToolStripMenuItem.Size = New System.Drawing.Size(293, 22)
        Me.SORToolStripMenuItem.Text = "Sales Order Tracking Report"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemAdmin, Me.MenuItemMaster, Me.MenuItemTransaction, Me.MenuItemInventory, Me.MenuItemSales, Me.MenuItemAccounts, Me.MenuItemApproval, Me.MenuItemReport, Me.MnuDashboard, Me.MenuItemCRM, Me.MnuEinvitems, Me.MenuItemutil, Me.MenuItemHelp, Me.MenuItemExit})
        '
        'MenuItemAdmin
        '
        Me.MenuItemAdmin.BackColor = System.Drawing.Color.Empty
        Me.MenuItemAdmin.CheckedImageIndex = 0
        Me.MenuItemAdmin.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        Me.MenuItemAdmin.CheckedMenuItemBorderColor = System.Drawing.SystemColors.ControlText
        Me.MenuItemAdmin.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        Me.MenuItemAdmin.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemAdmin.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.SunkenBorderWithColouredBackground
        Me.MenuItemAdmin.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.IconDisplayAsSunken
        Me.MenuItemAdmin.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuItemAdmin.FillMenuBarItem = True
        Me.MenuItemAdmin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemAdmin.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        Me.MenuItemAdmin.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemAdmin.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.UsePreDefinedColourList
        Me.MenuItemAdmin.HiliteBorderColor = System.Drawing.SystemColors.ControlText
        Me.MenuItemAdmin.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemAdmin.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemAdmin.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemAdmin.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemAdmin.Image = CType(resources.GetObject("MenuItemAdmin.Image"), System.Drawing.Image)
        Me.MenuItemAdmin.ImageIndex = 0
        Me.MenuItemAdmin.Index = 0
        Me.MenuItemAdmin.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemAdmin.MakeTransparentIcon = False
        Me.MenuItemAdmin.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemAdmin.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuItemAdmin.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColourFilling
        Me.MenuItemAdmin.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemAdmin.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemAdmin.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemAdmin.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemControlCenter, Me.MenuItemNewUser, Me.MenuCustomerReg, Me.MenuItemUserRights, Me.MnuChgPwrd, Me.MenuItemTermsAndCondition, Me.MenuItemLogOff, Me.MenuItemUpdateCustomerStatus, Me.MnuExecuteQry, Me.MnuUpdateDeviceid, Me.MnuDelHis, Me.MnuItemContractDetails, Me.MenuApiConfig, Me.MenuItemUserControlCenter})
        Me.MenuItemAdmin.MenuName = "MenuItemAdmin"
        Me.MenuItemAdmin.OwnerDraw = True
        Me.MenuItemAdmin.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Blue
        Me.MenuItemAdmin.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Blue
        Me.MenuItemAdmin.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VBDotNet
        Me.MenuItemAdmin.ShowBorderAroundMenuBar = False
        Me.MenuItemAdmin.ShowHiliteOverSideBar = False
        Me.MenuItemAdmin.ShowShadowUnderMenuBar = True
        Me.MenuItemAdmin.SideBarColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MenuItemAdmin.SideBarEndColor = System.Drawing.SystemColors.ControlText
        Me.MenuItemAdmin.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemAdmin.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.UsePreDefinedColor
        Me.MenuItemAdmin.Tag = "MenuItemAdmin"
        Me.MenuItemAdmin.Text = "|  Admin   |"
        '
        'MenuItemControlCenter
        '
        Me.MenuItemControlCenter.CheckedImageIndex = 0
        Me.MenuItemControlCenter.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemControlCenter.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemControlCenter.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemControlCenter.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemControlCenter.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.DrawBackGround_Basic
        Me.MenuItemControlCenter.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemControlCenter.FillMenuBarItem = False
        Me.MenuItemControlCenter.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemControlCenter.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemControlCenter.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.UsePreDefinedColourList
        Me.MenuItemControlCenter.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemControlCenter.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemControlCenter.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemControlCenter.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemControlCenter.ImageIndex = 0
        Me.MenuItemControlCenter.Index = 0
        Me.MenuItemControlCenter.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemControlCenter.MakeTransparentIcon = False
        Me.MenuItemControlCenter.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemControlCenter.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemControlCenter.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColourFilling
        Me.MenuItemControlCenter.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemControlCenter.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemControlCenter.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemControlCenter.MenuName = "MenuItemControlCenter"
        Me.MenuItemControlCenter.OwnerDraw = True
        Me.MenuItemControlCenter.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Blue
        Me.MenuItemControlCenter.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Blue
        Me.MenuItemControlCenter.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VBDotNet
        Me.MenuItemControlCenter.ShowBorderAroundMenuBar = False
        Me.MenuItemControlCenter.ShowHiliteOverSideBar = False
        Me.MenuItemControlCenter.ShowShadowUnderMenuBar = True
        Me.MenuItemControlCenter.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemControlCenter.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.UsePreDefinedColor
        Me.MenuItemControlCenter.Tag = "MenuItemControlCenter"
        Me.MenuItemControlCenter.Text = "Control Center"
        '
        'MenuItemNewUser
        '
        Me.MenuItemNewUser.CheckedImageIndex = 0
        Me.MenuItemNewUser.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemNewUser.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemNewUser.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemNewUser.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemNewUser.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.DrawBackGround_Basic
        Me.MenuItemNewUser.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemNewUser.FillMenuBarItem = False
        Me.MenuItemNewUser.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemNewUser.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemNewUser.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.UsePreDefinedColourList
        Me.MenuItemNewUser.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemNewUser.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemNewUser.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemNewUser.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemNewUser.ImageIndex = 0
        Me.MenuItemNewUser.Index = 1
        Me.MenuItemNewUser.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemNewUser.MakeTransparentIcon = False
        Me.MenuItemNewUser.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemNewUser.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemNewUser.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColourFilling
        Me.MenuItemNewUser.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemNewUser.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemNewUser.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemNewUser.MenuName = "MenuItemNewUser"
        Me.MenuItemNewUser.OwnerDraw = True
        Me.MenuItemNewUser.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Blue
        Me.MenuItemNewUser.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Blue
        Me.MenuItemNewUser.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VBDotNet
        Me.MenuItemNewUser.ShowBorderAroundMenuBar = False
        Me.MenuItemNewUser.ShowHiliteOverSideBar = False
        Me.MenuItemNewUser.ShowShadowUnderMenuBar = True
        Me.MenuItemNewUser.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemNewUser.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.UsePreDefinedColor
        Me.MenuItemNewUser.Tag = "MenuItemNewUser"
        Me.MenuItemNewUser.Text = "User Registration"
        '
        'MenuCustomerReg
        '
        Me.MenuCustomerReg.CheckedImageIndex = 0
        Me.MenuCustomerReg.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuCustomerReg.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuCustomerReg.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuCustomerReg.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuCustomerReg.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.DrawBackGround_Basic
        Me.MenuCustomerReg.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuCustomerReg.FillMenuBarItem = False
        Me.MenuCustomerReg.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuCustomerReg.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuCustomerReg.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.UsePreDefinedColourList
        Me.MenuCustomerReg.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuCustomerReg.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuCustomerReg.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuCustomerReg.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuCustomerReg.ImageIndex = 0
        Me.MenuCustomerReg.Index = 2
        Me.MenuCustomerReg.MakeCheckedMenuItemIconTransparent = False
        Me.MenuCustomerReg.MakeTransparentIcon = False
        Me.MenuCustomerReg.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuCustomerReg.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuCustomerReg.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColourFilling
        Me.MenuCustomerReg.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuCustomerReg.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuCustomerReg.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuCustomerReg.MenuName = "MenuCustomerReg"
        Me.MenuCustomerReg.OwnerDraw = True
        Me.MenuCustomerReg.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.Blue
        Me.MenuCustomerReg.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Blue
        Me.MenuCustomerReg.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.VBDotNet
        Me.MenuCustomerReg.ShowBorderAroundMenuBar = False
        Me.MenuCustomerReg.ShowHiliteOverSideBar = False
        Me.MenuCustomerReg.ShowShadowUnderMenuBar = True
        Me.MenuCustomerReg.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuCustomerReg.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.UsePreDefinedColor
        Me.MenuCustomerReg.Tag = "MenuCustomerReg"
        Me.MenuCustomerReg.Text = "Customer User Registration"
        '
        'MenuItemUserRights
        '
        Me.MenuItemUserRights.CheckedImageIndex = 0
        Me.MenuItemUserRights.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemUserRights.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
    End Sub

End Class
End Namespace
