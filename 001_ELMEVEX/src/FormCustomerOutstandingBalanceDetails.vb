' Declares the form's fields, a constructor that builds the controls, and a disposal override that
' releases them. The fields are WinForms controls, a spreadsheet-style grid, form-level values
' such as tax amounts and a condition string, and integer constants that name column positions.
' The constructor must run InitializeComponent before any control field is used. Dispose first
' frees the designer's component container and then always hands off to the base form.
#Region "Imports"
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop.Excel
Imports System.Math
Imports Newtonsoft.Json
Imports System
Imports ELMEVEX

#End Region


Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormCustomerOutstandingBalanceDetails
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handler methods bind to their events through Handles
    ''' clauses, and these fields stay Nothing until InitializeComponent assigns them.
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
    Friend WithEvents ChkWithProfit As System.Windows.Forms.CheckBox
    Friend WithEvents txtsalesman As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBal As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TextBoxtotal As System.Windows.Forms.TextBox
    Friend WithEvents lblBranchName As System.Windows.Forms.Label
    Friend WithEvents txtBranchName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxbranch As System.Windows.Forms.TextBox
    Friend WithEvents chkOnAccChecked As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxbillwise As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxCusCreditDays As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNameCustomername As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label

    ''' <summary>
    ''' A plain Dim at class level is Private, so StrCond and the fields below keep their values
    ''' across calls for the life of the form instance.
    ''' </summary>
    Dim StrCond As String

    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim OutsatandingOldFormat As String
    ''' <summary>
    ''' The column constants run 1 through 11 with no gaps or repeats, so inserting a column means
    ''' renumbering every constant after it to keep positions unique.
    ''' </summary>
    Private Const COLCustomer As Integer = 1
    Private Const COLBranch As Integer = 2
    ''' <summary>
    ''' ColMobile has no As clause, so its type comes from the literal 3, which is Integer like the
    ''' other constants.
    ''' </summary>
    Private Const ColMobile = 3
    Private Const COLBillNo As Integer = 4
    Private Const COLBillDate As Integer = 5
    Private Const COLTotAmt As Integer = 6
    Private Const COLPaidAmt As Integer = 7
    Private Const COLBal As Integer = 8
    Private Const COLCreditExceededDays As Integer = 9
    Private Const COLDelayDays As Integer = 10
    Private Const COLPono As Integer = 11

    ''' <summary>
    ''' This String field is Nothing until something assigns it, so reading it earlier gives Nothing
    ''' rather than an empty value.
    ''' </summary>
    Dim NegativeDelaydaysreq As String

    ''' <summary>
    ''' InitializeComponent creates and lays out the controls, so any setup code added here must
    ''' come after this call or it will hit Nothing fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only if it was ever created, which avoids a null reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last so the base Form releases its own resources after the child components are
            ' gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
