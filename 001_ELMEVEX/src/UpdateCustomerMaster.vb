' Declares the controls and private state of a customer data-entry form. The layout is a header
' panel with a caption and toolbar, a body with a two-page tab control holding address, tax, bank,
' balance and option fields, and a footer panel. The class is Partial, so these declarations merge
' with any other Partial declaration of UpdateCustomerMaster into one form type that inherits
' Form. Every control field is WithEvents, so methods can attach to its events through Handles
' clauses. The private fields and column constants hold state and grid positions for the class's
' own methods.
Imports System.Web.Services
Imports Newtonsoft.Json
Imports System.Drawing.Printing


Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UpdateCustomerMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. With WithEvents,
    ''' assigning a new instance to one of these fields detaches Handles-bound handlers from the old
    ''' control and attaches them to the new one, so replacing a control at run time keeps its
    ''' handlers.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' The ToolBar control raises a single ButtonClick event for all its buttons and passes the
    ''' clicked ToolBarButton in the event arguments. Handlers therefore tell the three buttons
    ''' below apart by instance or index, not through per-button Click events.
    ''' </summary>
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Friend WithEvents LabelZipcode As System.Windows.Forms.Label
    Friend WithEvents LabelTinno As System.Windows.Forms.Label
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Friend WithEvents LabelAddress1 As System.Windows.Forms.Label
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelFax As System.Windows.Forms.Label
    Friend WithEvents LabelAreaCode As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxexceedamount As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxCompany As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Chk0sales As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUUGrp As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The labels declared after this group box are ordinary fields like the rest, so their names
    ''' alone do not show which container they sit in.
    ''' </summary>
    Friend WithEvents GrpBank As System.Windows.Forms.GroupBox
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Chkpromotional As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker's Value is a DateTime and cannot be Nothing. Both of these pickers
    ''' therefore always report some date, even when the user has not picked one.
    ''' </summary>
    Friend WithEvents DTPExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPRegDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Labelbank As System.Windows.Forms.Label
    Friend WithEvents CmbTaxPerType As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxPer As System.Windows.Forms.Label
    Friend WithEvents lblTaxMan As System.Windows.Forms.Label
    Friend WithEvents CmbOpenBalType As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LbVAt As System.Windows.Forms.Label
    Friend WithEvents cmbprefix As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBxWalkin As System.Windows.Forms.CheckBox
    Friend WithEvents CmbTaxType As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxType As System.Windows.Forms.Label
    Friend WithEvents lblTaxTypeMan As System.Windows.Forms.Label
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The two tab pages split the body. A control on the page that is not selected still exists
    ''' and keeps its value, so code can read fields on either page at any time.
    ''' </summary>
    Friend WithEvents TabCustomer As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PnlBasic As System.Windows.Forms.Panel
    Friend WithEvents CmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PnlGSTDtls As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbRegType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpOpenBal As System.Windows.Forms.GroupBox
    Friend WithEvents GrpTaxDtls As System.Windows.Forms.GroupBox
    Friend WithEvents lblTaxLedgerType As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnAddRef As System.Windows.Forms.Button
    Friend WithEvents pnlRef As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtsubTotal As System.Windows.Forms.TextBox
    Friend WithEvents lbltotal As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Two separate ToolTip components are declared. Each one keeps its own tip text per control
    ''' and its own timing settings.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Chckhldmail As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents BtnValidate As System.Windows.Forms.Button
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxCity As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxState As System.Windows.Forms.CheckBox
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    ''' <summary>
    ''' This is a PictureBox, not a Button. It reacts only through its Click and mouse events and
    ''' cannot act as the form's AcceptButton or CancelButton.
    ''' </summary>
    Friend WithEvents btnSubclose As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents GrpSalesAccTax As System.Windows.Forms.GroupBox
    Friend WithEvents CmbNatureofTrans As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbPoAprvalreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ChkAprovalIndened As System.Windows.Forms.CheckBox
    Friend WithEvents ChckboxIgstApplicable As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Windows.Forms prefix without System names the same types as the System.Windows.Forms
    ''' declarations above it.
    ''' </summary>
    Friend WithEvents CheckBoxCustomerHO As Windows.Forms.CheckBox
    Friend WithEvents Label36 As Windows.Forms.Label
    Friend WithEvents ComboBoxCustomerHo_id As Windows.Forms.ComboBox
    Friend WithEvents Label37 As Windows.Forms.Label
    Friend WithEvents CheckBoxWportal As Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCreditLmt As Windows.Forms.CheckBox
    Friend WithEvents LabelClosingBal As Windows.Forms.Label
    Friend WithEvents CmbClosingBalType As Windows.Forms.ComboBox

    ''' <summary>
    ''' This String starts as Nothing until assigned. In VB, comparing Nothing with = against an
    ''' empty string gives True.
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' An Integer field defaults to 0 until the class assigns it.
    ''' </summary>
    Private Talt As Integer
    ''' <summary>
    ''' Both DataSet fields start as Nothing. Reading their Tables before they are assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Private StateDS As DataSet
    Private CountryDS As DataSet
    Private CRMReq As String
    ''' <summary>
    ''' This Double starts at 0. Summing many currency amounts in a Double can leave small binary
    ''' rounding residues, so comparisons against exact totals need care.
    ''' </summary>
    Private TotalAmt As Double

    ''' <summary>
    ''' These compile-time constants name five consecutive column positions, 1 through 5, and index
    ''' 0 is not among them. Reordering the grid's columns means updating these values together,
    ''' because code that uses them reads cells by position, not by name.
    ''' </summary>
    Private Const ColSel As Integer = 1
    Private Const ColBillno As Integer = 2
    Private Const ColBillDate As Integer = 3
    Private Const ColAmount As Integer = 4
    Private Const ColType As Integer = 5
End Class
End Namespace
