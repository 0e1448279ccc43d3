Namespace ELMEVEX
Partial Class FormPurchaseBillNew
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanelSpread As System.Windows.Forms.Panel
    Friend WithEvents Gridserial As AxFPSpreadADO.AxfpSpread
    Private WithEvents TxtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CloseButton1 As CloseButton.CloseButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents Buttonexit As System.Windows.Forms.Button
    Friend WithEvents Buttonupdate As System.Windows.Forms.Button
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents txtExRate As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Private WithEvents txtNetAED As System.Windows.Forms.TextBox
    Private WithEvents txtDiscAED As System.Windows.Forms.TextBox
    Private WithEvents txtVatAED As System.Windows.Forms.TextBox
    Private WithEvents txtAmtAED As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblAED As System.Windows.Forms.Label
    Friend WithEvents lblDefaultAmt As System.Windows.Forms.Label
    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Private WithEvents TxtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents txtTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GrpInvoiceType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtImport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Private WithEvents txtExciseAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents tabBody As System.Windows.Forms.TabControl
    Friend WithEvents tpDtls As System.Windows.Forms.TabPage
    Friend WithEvents tpOthrDtls As System.Windows.Forms.TabPage
    Friend WithEvents GrdOtherCharges As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents txtBillDisc As System.Windows.Forms.TextBox
    Friend WithEvents lblBillDisc As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents TxtOtherChargeAct As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Private WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Private WithEvents TextBox3 As System.Windows.Forms.TextBox
End Class
End Namespace
