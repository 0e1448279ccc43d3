' Declares the controls and form-level state of a bill-wise invoice report form. The inputs cover
' customer, company, branch, salesman, date range and date type, pay mode, delay days, a summary
' or detail choice and a profit option, alongside total, paid and balance boxes. Fixed column
' positions numbered 1 to 25 name each field of a bill line, from bill number to bill supplier.
' Disposal releases the component container and then always hands off to the base form.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormInvReportBillWise
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring these WithEvents lets methods of this class bind to their events with Handles
    ''' clauses. Renaming or removing a field breaks every Handles clause that names it.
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
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCustError As System.Windows.Forms.Label
    Friend WithEvents PnlSD As System.Windows.Forms.Panel
    Friend WithEvents RbtDetail As System.Windows.Forms.RadioButton
    Friend WithEvents RbtSummary As System.Windows.Forms.RadioButton
    Friend WithEvents ChkWithProfit As System.Windows.Forms.CheckBox
    Friend WithEvents txtsalesman As TextBox
    Friend WithEvents lblSalesMan As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBoxalt As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxBal As TextBox
    Friend WithEvents TextBoxPaidAmt As TextBox
    Friend WithEvents TextBoxtotal As TextBox
    Friend WithEvents lblBranchName As Label
    Friend WithEvents txtBranchName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxbranch As TextBox
    Friend WithEvents chkOnAccChecked As CheckBox
    Friend WithEvents chkboxbillwise As CheckBox

#Region "Form level declarations "

    ''' <summary>
    ''' This is form-level state shared by the class's methods. The strings start as Nothing and the
    ''' decimals as zero until a method assigns them.
    ''' </summary>
    Private StrCond As String
    Private companyAddress As String
    Private TAX1 As Decimal
    Private TAX2 As Decimal
    Dim OutsatandingOldFormat As String


    'Coloum Definition
    Private Const ColBillNo As Integer = 1
    ''' <summary>
    ''' The positions run consecutively from ColBillNo at 1 to Colbillsup at 25, with no gaps or
    ''' repeats. Inserting a column means renumbering every constant after it, and any code indexing
    ''' by these values shifts with them.
    ''' </summary>
    Private Const ColBilldate As Integer = 2
    Private Const ColLedger As Integer = 3
    Private Const ColGstIn As Integer = 4
    Private Const ColState As Integer = 5
    Private Const COLItem As Integer = 6
    Private Const ColHsn As Integer = 7
    Private Const Colqty As Integer = 8
    Private Const ColUom As Integer = 9
    Private Const ColTax As Integer = 10
    Private Const ColRate As Integer = 11
    Private Const ColTaxable As Integer = 12
    Private Const ColDisper As Integer = 13
    Private Const ColDisAmt As Integer = 14
    Private Const ColigstAmt As Integer = 15
    Private Const ColSgstAmt As Integer = 16
    Private Const ColCgstAmt As Integer = 17
    Private Const ColRoundoff As Integer = 18
    ''' <summary>
    ''' NetAmount holds position 19 although it lacks the Col prefix used by its neighbours.
    ''' </summary>
    Private Const NetAmount As Integer = 19
    Private Const COLTaxCustomer As Integer = 20
    Private Const Colpono As Integer = 21
    Private Const Colpodate As Integer = 22
    Private Const Coldcno As Integer = 23
    Private Const Coldcdate As Integer = 24
    Private Const Colbillsup As Integer = 25

    Private NegativeDelaydaysreq As String

#End Region

    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents controls exist before any other code on the
    ''' form touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the components
        ' container throws.
        Try
            ' Owned components are released only on an explicit Dispose call, not when disposing
            ' is False. The check also skips the step when no container was created, so a Nothing
            ' container never causes a failure here.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
