' Declares the controls and state of a settings form as one half of a designer-generated partial
' Windows Forms class. Most fields are check boxes, joined by text boxes with labels, a combo box,
' radio buttons, group boxes, two tab pages, a panel, buttons, a link label and a picture box,
' plus three private fields holding a string and two images.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormParameter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents Chkcategorybrandneeded As CheckBox
    ''' <summary>
    ''' Friend WithEvents fields let code in the same assembly reach each control, and any Handles
    ''' clause on a field stays attached when a new control is assigned to it.
    ''' </summary>
    Friend WithEvents chkboxdelaydays As CheckBox
    Friend WithEvents Chkboxdateandtimereq As CheckBox
    Friend WithEvents ChkReqPIrate As CheckBox
    Friend WithEvents ChkboxOutstandingformat As CheckBox
    Friend WithEvents txtboxIGSTVal As TextBox
    Friend WithEvents lblIGSTVAl As Label
    Friend WithEvents TxtBoxGstval As TextBox
    Friend WithEvents lblGstvalue As Label
    Friend WithEvents chkProductCodeRequired As CheckBox
    Friend WithEvents CmbEtype As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ChkReqSalesrate As CheckBox
    Friend WithEvents GroupBox22 As GroupBox
    Friend WithEvents CheckBoxContactNotReqDC As CheckBox
    Friend WithEvents CheckBoxContactNotReqSI As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ButtonClearBankImg As Button
    Friend WithEvents ButtonLoadbankImg As Button
    Friend WithEvents LabelBankFilePath As Label
    Friend WithEvents LabelBankFileName As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents PictureBoxBankImg As PictureBox
    Friend WithEvents CheckBoxBankQR As CheckBox
    Friend WithEvents CheckBoxNewMode As CheckBox
    Friend WithEvents ChkboxHsnValidationNotReq As CheckBox
    Friend WithEvents CheckBoxDCRateMandatory As CheckBox
    Friend WithEvents CheckBoxStockApplicable As CheckBox
    Friend WithEvents rbQuoFormat6 As RadioButton
    Friend WithEvents rbDnFormat6 As RadioButton
    Friend WithEvents RBFormat11 As RadioButton
    Friend WithEvents CheckBoxItemCodeNotRequired As CheckBox
    Friend WithEvents CheckBoxFirstRowFocus As CheckBox
    Friend WithEvents ChkboxMrpfromproduct As CheckBox
    Friend WithEvents CheckBoxUnfreezeHeader As CheckBox
    Friend WithEvents CheckBoxPINoRequired As CheckBox
    ''' <summary>
    ''' The fully qualified type names here mean the same CheckBox type as the short names used
    ''' above.
    ''' </summary>
    Friend WithEvents ChckSealSI As System.Windows.Forms.CheckBox
    Friend WithEvents ChckSealDC As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents ChkBoxIntegerateAccwithInv As CheckBox
    Friend WithEvents GroupBoxAccounts As GroupBox
    Friend WithEvents ChkWithAccounts As CheckBox
    Friend WithEvents chkAllowSalesQtyAgainstDC As CheckBox
    Friend WithEvents CkbFreightChargesAccountingNeeded As CheckBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents GroupBox23 As GroupBox
    Friend WithEvents CheckBoxPrintCustomerDtlForMultiRecords As CheckBox

    ''' <summary>
    ''' Dim at class level makes these three fields private to the class, unlike the Friend
    ''' controls; each is Nothing until assigned.
    ''' </summary>
    Dim OpType As String
    Dim TempsealImg As Image
    Dim TempBankImg As Image
End Class
End Namespace
