Namespace ELMEVEX
Partial Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Private WithEvents TxtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents txtExRate As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPlus1 As System.Windows.Forms.Label
    Private WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Private WithEvents TextBoxDiscount As System.Windows.Forms.TextBox
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Private WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelVATAmount As System.Windows.Forms.Label
    Private WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Private WithEvents TxtOtherChargeAct As System.Windows.Forms.TextBox
    Private WithEvents txtAmountAED As System.Windows.Forms.TextBox
    Friend WithEvents lblAED As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Private WithEvents txtDutyAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton18 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton19 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton20 As System.Windows.Forms.ToolBarButton
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Private WithEvents txtRegType As System.Windows.Forms.TextBox
    Private WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents txtIGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents txtSGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GrpInvoiceType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtExport As System.Windows.Forms.RadioButton
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Friend WithEvents cmbRoundOff As System.Windows.Forms.ComboBox
    Private WithEvents txtRoundOff As System.Windows.Forms.TextBox
    Friend WithEvents lblRoundoff As System.Windows.Forms.Label
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxeinvoice As System.Windows.Forms.CheckBox
    Private WithEvents TxtSalesBillNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabControlCN As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
End Class
End Namespace
