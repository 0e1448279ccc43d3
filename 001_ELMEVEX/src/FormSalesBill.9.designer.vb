Namespace ELMEVEX
Partial Class FormSalesBill
    Inherits System.Windows.Forms.Form

    Private WithEvents txtboxrepeat As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblvehicletype As System.Windows.Forms.Label
    Friend WithEvents lblvehicleno As System.Windows.Forms.Label
    Private WithEvents txtboxvehicleno As System.Windows.Forms.TextBox
    Friend WithEvents Dtptrans As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTDD As System.Windows.Forms.Label
    Friend WithEvents lbltransname As System.Windows.Forms.Label
    Friend WithEvents lbldocumentno As System.Windows.Forms.Label
    Friend WithEvents lbldistsnce As System.Windows.Forms.Label
    Friend WithEvents lbltransmode As System.Windows.Forms.Label
    Friend WithEvents lbliransid As System.Windows.Forms.Label
    Private WithEvents txtboxtransname As System.Windows.Forms.TextBox
    Private WithEvents txtboxdocno As System.Windows.Forms.TextBox
    Private WithEvents txtboxdistance As System.Windows.Forms.TextBox
    Private WithEvents txtboxtransid As System.Windows.Forms.TextBox
    Friend WithEvents lbldis As System.Windows.Forms.Label
    Friend WithEvents chkboxeinvoice As System.Windows.Forms.CheckBox
    Friend WithEvents txtboxvehicletype As System.Windows.Forms.ComboBox
    Friend WithEvents txtboxtransmode As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox
    Friend WithEvents lblv As Label
    Friend WithEvents lbltdate As Label
    Friend WithEvents lbltn As Label
    Friend WithEvents lblvehi As Label
    Friend WithEvents lbltdno As Label
    Friend WithEvents lbltm As Label
    Friend WithEvents Lbltid As Label
    Friend WithEvents chkactivetrans As CheckBox
    Friend WithEvents ChkBoxRCATax As CheckBox
    Friend WithEvents Lbltype As Label
    Friend WithEvents LblST As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents CmbsupplyType As ComboBox
    Friend WithEvents chckEway As CheckBox
    Friend WithEvents ToolBarButton11 As ToolBarButton
    Private WithEvents LabelReceiptRaised As Label
    Friend WithEvents CheckBoxNetrate As CheckBox
    Friend WithEvents CheckBoxRetailer As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label70 As Label
End Class
End Namespace
