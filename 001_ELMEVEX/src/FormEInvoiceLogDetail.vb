Imports BL
Imports System.IO.StreamReader
Imports Microsoft.Office.Interop
Imports Newtonsoft.Json

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEInvoiceLogDetail
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning these WithEvents fields in InitializeComponent is what attaches any Handles-clause
    ''' event handlers. Replacing a control later moves its handlers to the new instance.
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
    Friend WithEvents Cmbpaymentmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents LabelBillNo As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim OutsatandingOldFormat As String
    ''' <summary>
    ''' Grid column indexes for the log fields start at 1. No constant names column 0, so adding or
    ''' reordering grid columns means shifting every index below.
    ''' </summary>
    Private Const ColReqId As Integer = 1
    Private Const ColVoucherNo As Integer = 2
    Private Const ColVoucherDate As Integer = 3
    Private Const ColVouchertype As Integer = 4
    Private Const ColRequestDate As Integer = 5
    Private Const ColRequestUrl As Integer = 6
    Private Const ColJsonReq As Integer = 7
    Private Const ColJsonRes As Integer = 8
    Private Const COLEType As Integer = 9
    Private Const ColErrorMessage As Integer = 10
    Private Const ColSuccessMessage As Integer = 11
    Private Const Colstatus_code As Integer = 12
    Private Const ColRequestBy As Integer = 13
    Dim NegativeDelaydaysreq As String

    ''' <summary>
    ''' InitializeComponent must run first. Every control field below stays Nothing until it assigns
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws, so
        ' the form's own handle and controls are always released.
        Try
            ' Components are disposed only when disposing is True. On the finalizer path (False),
            ' the managed objects they hold may already be finalized and must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
