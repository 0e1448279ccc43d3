Namespace ELMEVEX
Partial Class FormMaterialTransferReceipt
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
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Private WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Private WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Private WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Private WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Private WithEvents TextBoxTRNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelTRNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTrDate As System.Windows.Forms.DateTimePicker
    Private WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents TextBoxMtrNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelMrtNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerMtrDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panelserial As System.Windows.Forms.Panel
    Friend WithEvents Gridserial As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TextBoxqty As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Buttonexit As System.Windows.Forms.Button
    Friend WithEvents Buttonupdate As System.Windows.Forms.Button
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents Label4 As Label
    Friend WithEvents LblWarehouse As Label
    Private WithEvents TxtWarehouse As TextBox
End Class
End Namespace
