Namespace ELMEVEX
Partial Class FormPurchaseBillNew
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents txtPINo As System.Windows.Forms.TextBox
    Friend WithEvents LabelDCNo As System.Windows.Forms.Label
    Friend WithEvents dtPIdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelGRDate As System.Windows.Forms.Label
    Private WithEvents txtPurNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelGRNo As System.Windows.Forms.Label
    Private WithEvents TextBoxRemark As System.Windows.Forms.TextBox
    Private WithEvents TextBoxSupplierCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplierCode As System.Windows.Forms.Label
    Friend WithEvents dtPurDate As System.Windows.Forms.DateTimePicker
    Private WithEvents txtLedgerName As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GroupBoxAddDeleteRow As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAddRow As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Private WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Private WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPluse As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Private WithEvents txtGrossAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents txtDiscAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Private WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelVatAmount As System.Windows.Forms.Label
    Private WithEvents TextBoxCstAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelCstAmount As System.Windows.Forms.Label
    Private WithEvents txtNetAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents LabelDCError As System.Windows.Forms.Label
    Friend WithEvents LabelSupplierName As System.Windows.Forms.Label
    Friend WithEvents LabelSupplierNameError As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents txtBranch As TextBox
    Private WithEvents txtLandingCost As System.Windows.Forms.TextBox
End Class
End Namespace
