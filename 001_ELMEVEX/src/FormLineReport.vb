' Declares the designer half of a Windows Forms window that gathers report filters: customer,
' company and branch text, a from–to date range with a date type, pay mode, delay days, detail or
' summary, customer or supplier ledger, the ChkIncludePDC option, debit and credit opening
' balances, and a print format choice. The constructor calls InitializeComponent, which builds the
' controls held in the WithEvents fields. Dispose releases the components container before the
' base form disposes itself. Private fields and column constants hold state for the other members
' of this partial class.
Imports BL
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormLineReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if disposing the
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, when disposing is
            ' True; during finalization they are skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers declared with Handles attach to these controls, and the
    ''' attachment moves with the field whenever InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxDateSelection As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Labeldelaydays As System.Windows.Forms.Label
    Friend WithEvents TextBoxdelaydays As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCustError As System.Windows.Forms.Label
    Friend WithEvents PnlSD As System.Windows.Forms.Panel
    Friend WithEvents RbtDetail As System.Windows.Forms.RadioButton
    Friend WithEvents RbtSummary As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents GrpLederType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtSupplier As System.Windows.Forms.RadioButton
    Friend WithEvents RbtCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents ChkIncludePDC As System.Windows.Forms.CheckBox
    Friend WithEvents lblOpeningBal As System.Windows.Forms.Label
    Friend WithEvents txtCreditOpngBal As System.Windows.Forms.TextBox
    Friend WithEvents txtDebitOpngBal As System.Windows.Forms.TextBox

    Friend WithEvents rbFormat1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFormat2 As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents GrpPrint As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxbranch As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These fields last as long as the form, so a value set in one handler is still there for
    ''' later ones.
    ''' </summary>
    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim IncPDC As String

    ''' <summary>
    ''' Column positions run from 1 to 7, from voucher number through running balance; no constant
    ''' names position 0.
    ''' </summary>
    Const COLVoucherNo As Integer = 1
    Const COLVoucherDate As Integer = 2
    Const COLNarration As Integer = 3
    Const COLVoucherType As Integer = 4
    Const COLDebit As Integer = 5
    Const COLCredit As Integer = 6
    Const COLBalance As Integer = 7
    ''' <summary>
    ''' Both opening balances start at zero; the Single literal 0F widens to Double without loss.
    ''' </summary>
    Dim OpenCredit As Double = 0F
    Dim OpenDebit As Double = 0F

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until then every
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
