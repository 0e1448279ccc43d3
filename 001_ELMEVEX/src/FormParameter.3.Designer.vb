Namespace ELMEVEX
Partial Class FormParameter
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents RBSRfrmQuoSo As System.Windows.Forms.RadioButton
    Friend WithEvents RBFetchSRfrmQuo As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_SOInvoiceOut As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSBInvoiceOut As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDNInvoiceOut As System.Windows.Forms.CheckBox
    Friend WithEvents ChkProcessReqd As System.Windows.Forms.CheckBox
    Friend WithEvents rbVouchNoBranch As System.Windows.Forms.RadioButton
    Friend WithEvents rbVouchNoComp As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxVatSep As System.Windows.Forms.CheckBox
    Friend WithEvents CkVatLedgerReq As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents SecUOM As System.Windows.Forms.RadioButton
    Friend WithEvents PriUOM As System.Windows.Forms.RadioButton
    Friend WithEvents Both As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents CBPurPrice As System.Windows.Forms.CheckBox
    Friend WithEvents CBBundleofferReq As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAddress As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents RBFormatone As System.Windows.Forms.RadioButton
    Friend WithEvents RBFormatThree As System.Windows.Forms.RadioButton
    Friend WithEvents RBFormattwo As System.Windows.Forms.RadioButton
    Friend WithEvents RBFormatFive As System.Windows.Forms.RadioButton
    Friend WithEvents RBFormatFour As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPO_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSO_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkIR_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPI_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSI_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashinJV As System.Windows.Forms.CheckBox
    Friend WithEvents cbAllowPDC As System.Windows.Forms.CheckBox
    Friend WithEvents cbDuplicateProduct As System.Windows.Forms.CheckBox
    Friend WithEvents GbQuotation As System.Windows.Forms.GroupBox
    Friend WithEvents rbQuoFormat3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuoFormat1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuoFormat2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDnFormat3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDnFormat2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDnFormat1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbwrntyDtPurchase As System.Windows.Forms.RadioButton
    Friend WithEvents rbWrntyDtSales As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents rbQuoFormat4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPurchaseLedger As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSalesLedger As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkSalesNoManual As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalesPrintDir As System.Windows.Forms.CheckBox
    Friend WithEvents chkDCNoManual As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents txtQuotation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChckPDCAlert As System.Windows.Forms.CheckBox
    Friend WithEvents CBSalesPrice As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxCRMReminderAlert As System.Windows.Forms.CheckBox
#End Region
End Class
End Namespace
