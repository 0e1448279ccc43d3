' Declares a Windows Forms form class: its controls, a few class-level fields, and eleven integer
' constants numbered 1 through 11. The constructor calls InitializeComponent, and Dispose releases
' the component container and then the base form. The controls are declared WithEvents, so Handles
' clauses can bind their events to handlers as each field is assigned.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDCReportBillWise
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls. Each field is Nothing
    ''' until InitializeComponent assigns it, so no handler or helper can touch a control before the
    ''' constructor has run.
    ''' </summary>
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
    Friend WithEvents txtsalesman As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxalt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBal As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxtotal As System.Windows.Forms.TextBox
    Friend WithEvents lblBranchName As System.Windows.Forms.Label
    Friend WithEvents txtBranchName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxbranch As System.Windows.Forms.TextBox
    Friend WithEvents chkOnAccChecked As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxbillwise As System.Windows.Forms.CheckBox
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents ChkBranch As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDaysFilter As System.Windows.Forms.CheckBox
    Friend WithEvents CmbDelayCredit As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TBDelayCreditTo As System.Windows.Forms.TextBox
    Friend WithEvents TBDelayCreditFrom As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A bare Dim at class level makes these fields Private. The strings start as Nothing and the
    ''' Decimals start as 0 until something assigns them.
    ''' </summary>
    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim OutsatandingOldFormat As String

    ''' <summary>
    ''' These are compile-time constants with the consecutive values 1 to 11. Changing one value, or
    ''' reusing a value, moves every place that uses it at the same time.
    ''' </summary>
    Const COLCustomer As Integer = 1
    Const COLBranch As Integer = 2
    Const ColMobile As Integer = 3
    Const COLBillNo As Integer = 4
    Const COLBillDate As Integer = 5
    Const COLTotAmt As Integer = 6
    Const COLPaidAmt As Integer = 7
    Const COLBal As Integer = 8
    Const COLExceedDays As Integer = 9
    Const COLDelayDays As Integer = 10
    Const COLPono As Integer = 11

    ''' <summary>
    ''' Like the other String fields, this one starts as Nothing, so reading it before it is set
    ''' gives Nothing rather than an empty string.
    ''' </summary>
    Dim NegativeDelaydaysreq As String

    ''' <summary>
    ''' InitializeComponent has to run first. Until it does, every WithEvents control field is
    ''' Nothing and no events are wired.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from the finalizer and other managed objects
            ' must not be touched. The container can also be Nothing if no component ever needed
            ' one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call disposes the window handle and its child controls, so it runs
            ' last, after the container has been cleaned up.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
