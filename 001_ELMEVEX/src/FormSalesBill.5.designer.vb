Namespace ELMEVEX
Partial Class FormSalesBill
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents LabelBillDate As System.Windows.Forms.Label
    Private WithEvents TextboxBillNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress As System.Windows.Forms.Label
    Friend WithEvents LabelBillNo As System.Windows.Forms.Label
    Private WithEvents TextBoxAddress As System.Windows.Forms.TextBox
    Private WithEvents TextBoxCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePickerBillDate As System.Windows.Forms.DateTimePicker
    Private WithEvents TextBoxCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Private WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents LabelPreviousPriceDetails As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerRefDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents ButtonLoadAll As System.Windows.Forms.Button
    Private WithEvents TextBoxDepart As System.Windows.Forms.TextBox
    Friend WithEvents LabelDepart As System.Windows.Forms.Label
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Private WithEvents TextBoxDiscount As System.Windows.Forms.TextBox
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Private WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelVATAmount As System.Windows.Forms.Label
    Private WithEvents TextBoxCSTAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelCSTAmount As System.Windows.Forms.Label
    Private WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPlus1 As System.Windows.Forms.Label
    Friend WithEvents LabelPlus2 As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAddDeleteRow As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAddRow As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Private WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents PanelinvoiceRate As System.Windows.Forms.Panel
    Friend WithEvents PanelInvoice1 As System.Windows.Forms.Panel
    Friend WithEvents Labelinvoice11 As System.Windows.Forms.Label

End Class
End Namespace
