Namespace ELMEVEX
Partial Class FormSalesBill
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents txtSalesMan As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblExp As System.Windows.Forms.Label
    Private WithEvents txtAmountAED As System.Windows.Forms.TextBox
    Friend WithEvents lblAED As System.Windows.Forms.Label
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents LabelBank As System.Windows.Forms.Label
    Private WithEvents TxtBank As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Private WithEvents TxtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents PnlStockDtls As System.Windows.Forms.Panel
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents GrdStockDtls As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PnlPurchaseRate As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GrdPurDtls As AxFPSpreadADO.AxfpSpread
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabBill As System.Windows.Forms.TabControl
    Friend WithEvents TbDetails As System.Windows.Forms.TabPage
    Friend WithEvents tbOtherCharges As System.Windows.Forms.TabPage
    Friend WithEvents GrdOtherCharges As AxFPSpreadADO.AxfpSpread
    Private WithEvents TxtOtherChargeAct As System.Windows.Forms.TextBox
    Friend WithEvents ChkBundle As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSalesMan As System.Windows.Forms.TextBox
    Friend WithEvents txtCommission As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPaymentTerms As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents txtBillDisc As System.Windows.Forms.TextBox
    Friend WithEvents lblBillDisc As System.Windows.Forms.Label
    Friend WithEvents GroupBoxWalkIn As System.Windows.Forms.GroupBox
    Private WithEvents txtAddresstwo As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Private WithEvents txtPobox As System.Windows.Forms.TextBox
    Friend WithEvents LabelAreaCode As System.Windows.Forms.Label
    Private WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Private WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Private WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Private WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmailid As System.Windows.Forms.Label
    Friend WithEvents ChkBxWalkin As System.Windows.Forms.CheckBox
    Private WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents txtExcise As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GrpInvoiceType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtExport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
End Class
End Namespace
