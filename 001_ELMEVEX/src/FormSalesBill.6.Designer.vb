Namespace ELMEVEX
Partial Class FormSalesBill
    Inherits System.Windows.Forms.Form

    Friend WithEvents Labelinvoice13 As System.Windows.Forms.Label
    Friend WithEvents PanelInvoice4 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice41 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice43 As System.Windows.Forms.Label
    Friend WithEvents PanelInvoice3 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice31 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice33 As System.Windows.Forms.Label
    Friend WithEvents PanelInvoice2 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice21 As System.Windows.Forms.Label
    Friend WithEvents Labelinvoice23 As System.Windows.Forms.Label
    Private WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Private WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents CheckBoxDirectPrint As System.Windows.Forms.CheckBox
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxPrint As System.Windows.Forms.CheckBox
    Private WithEvents TextBoxStockQty As System.Windows.Forms.TextBox
    Friend WithEvents LabelStockQty As System.Windows.Forms.Label
    Private WithEvents TextBoxReptBillNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelReptBillNo As System.Windows.Forms.Label
    Private WithEvents TextBoxNoOfCopies As System.Windows.Forms.TextBox
    Friend WithEvents PanelSalRateQcRate As Panel
    Friend WithEvents LabelSalRateQcRate As Label
    Friend WithEvents Label1 As Label
    Private WithEvents TextBoxDeliveryToCode As TextBox
    Friend WithEvents LabelDeliveryToCode As Label
    Private WithEvents TextBoxDeliveryToName As TextBox
    Friend WithEvents LabelDeliveryToName As System.Windows.Forms.Label
    Private WithEvents txtOrderNo As TextBox
    Friend WithEvents lblOrderNo As Label
    Friend WithEvents ChkFormat2 As CheckBox
    Friend WithEvents Label8 As Label
    Private WithEvents txtCurrency As TextBox
    Friend WithEvents lblCurrency As Label
    Friend WithEvents ChkItemFromQuotation As CheckBox
    Private WithEvents TxtCmpyBranch As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label11 As Label
    Private WithEvents TxtOtherCharge As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label12 As Label
    Private WithEvents txtOther2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label13 As Label
    Private WithEvents txtOther3 As TextBox
    Friend WithEvents PanelSpread As Panel
    Friend WithEvents Gridserial As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Button1 As Button
    Friend WithEvents Buttonexit As Button
    Friend WithEvents Buttonupdate As Button
    Friend WithEvents Btnclear As Button
    Friend WithEvents Label7 As Label
    Private WithEvents TxtQty As TextBox
    Friend WithEvents Label5 As Label
    Private WithEvents TxtProduct As TextBox
    Friend WithEvents Label6 As Label
    Private WithEvents txtExRate As TextBox
    Friend WithEvents Label9 As Label
End Class
End Namespace
