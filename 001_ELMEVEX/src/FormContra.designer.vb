Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormContra
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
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
    Friend WithEvents GroupBoxModeOfPayment As System.Windows.Forms.GroupBox
    Friend WithEvents LabelReceiptDate As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumber As System.Windows.Forms.Label
    Friend WithEvents LabelReceiptNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerCode As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerReceiptDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonDD As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCheque As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCash As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelAmount As System.Windows.Forms.Label
    Friend WithEvents LabelDepositedBank As System.Windows.Forms.Label
    Friend WithEvents LabelBank As System.Windows.Forms.Label
    Friend WithEvents TextBoxBank As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxSelect As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonManual As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents TextBoxDepositedBank As System.Windows.Forms.TextBox
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelModeOfPayment As System.Windows.Forms.Label
    Friend WithEvents GrdDtls As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxBalanceAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelBalanceAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTotal As System.Windows.Forms.GroupBox
    Friend WithEvents Label1BillAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxPayNow As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAlreadyPaidAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1PayNow As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1AlreadyPaidAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAddDelete As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPlus As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents ButtonLoadAll As System.Windows.Forms.Button
    Friend WithEvents txtNetAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCurBal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerPostingDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
End Class
End Namespace
