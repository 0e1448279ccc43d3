Namespace ELMEVEX
Partial Class FormParameter
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkQ_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPro_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtsalesdiscountledger As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtpurchasediscountledger As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtRounoffLedger As System.Windows.Forms.TextBox
    Friend WithEvents Lbsalesdiscount As System.Windows.Forms.Label
    Friend WithEvents LbPuchaseDiscount As System.Windows.Forms.Label
    Friend WithEvents LbRoundoff As System.Windows.Forms.Label
    Friend WithEvents txtColdCallCusAutoStatusUpdateDays As System.Windows.Forms.TextBox
    Friend WithEvents txtCusNonSalesAlertDays As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckCRMReqd As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCusUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkWithFinYr As System.Windows.Forms.CheckBox
    Friend WithEvents txtRowRest As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ChkAutoRoundOff As System.Windows.Forms.CheckBox
    Friend WithEvents chkBannerImage As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents rbDnFormat4 As System.Windows.Forms.RadioButton
    Friend WithEvents RBFormatSix As System.Windows.Forms.RadioButton
    Friend WithEvents CheckPRVal As System.Windows.Forms.CheckBox
    Friend WithEvents Chckpurchseorder As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnDNstandardFormat As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RBStartWith As System.Windows.Forms.RadioButton
    Friend WithEvents OptContaining As System.Windows.Forms.RadioButton
    Friend WithEvents OptExactWith As System.Windows.Forms.RadioButton
    Friend WithEvents Cksend As System.Windows.Forms.CheckBox
    Private WithEvents PanelImage As System.Windows.Forms.Panel
    Friend WithEvents ButtonClearImage As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadImage As System.Windows.Forms.Button
    Friend WithEvents LabelFilePath As System.Windows.Forms.Label
    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents LinkLabelNotFound As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBoxlogo As System.Windows.Forms.PictureBox
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChckSeal As System.Windows.Forms.CheckBox
    Friend WithEvents rbDnFormat5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBFormat7 As System.Windows.Forms.RadioButton
    Friend WithEvents Chcksingleproducthlp As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RBFormat8 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkCmplogo1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCmpLogo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOnlinePo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents chkGenerateDCDirectFromInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents chkDCPendingForPIRequired As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOtherdescRequired As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxQuotationNeeded As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxcursorfocus As System.Windows.Forms.CheckBox
    Friend WithEvents ChckboxBranchAddress As System.Windows.Forms.CheckBox
    Friend WithEvents ChkboxUomHelpReq As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkboxSIbasedStockUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxPBbasedStockUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents RBFormat9 As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuoFormat5 As System.Windows.Forms.RadioButton
    Friend WithEvents RBFormat10 As System.Windows.Forms.RadioButton

End Class
End Namespace
