' Holds the designer half of a report form: its constructor, the disposal of designer components,
' the controls it exposes, and private per-instance state. Groups of integer constants number the
' grid columns of several report layouts, each group starting from 1. Decimal and string fields
' keep their values for as long as the form instance lives.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, because the WithEvents control fields stay Nothing
    ''' until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form releases its own resources even if disposing
        ' the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True,
            ' and only if it was ever created.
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
    ''' WithEvents lets event handlers declared with Handles clauses attach to these controls.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblcusbranch As System.Windows.Forms.Label
    Friend WithEvents Txtcustomerbranch As System.Windows.Forms.TextBox
    Friend WithEvents TabCuswisebilldtls As System.Windows.Forms.TabPage
    Friend WithEvents TabInvDetails As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxGrossAmount As System.Windows.Forms.TextBox

    ''' <summary>
    ''' At class level, Dim declares private fields, the same as the Private fields further down.
    ''' </summary>
    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim IncPDC As String
    Dim DCPendingForPIRequired As String
    '#Region "Const For Sales Register"
    Private Const COLCusName = 1
    Private Const ColTrNo = 2
    Private Const COLBillNo = 3
    Private Const COLBillDate = 4
    Private Const ColGrossAmount = 5
    Private Const COLSalseMan = 6
    Private Const COLCommPer = 7
    Private Const COLCommAmt = 8
    Private Const COLDisAmt = 9
    Private Const COLPftAmt = 16
    '#End Region
    '#Region "Const for Delivery Note"
    Private Const COLCusNameDN = 1
    Private Const COLBranchNameDC = 2
    Private Const COLDnNo = 3
    Private Const COLDnDate = 4
    Private Const COLItemName = 5
    Private Const COLQty = 6
    Private Const COLUnit = 7
    Private Const ColStatus = 8
    Private Const colprepareduser = 9
    '#End Region
    '#Region "Const For Retail Register"
    Private Const COLCusNameR = 1
    Private Const COLPhone = 2
    Private Const COLMobileNo = 3
    Private Const COLEmaild = 4
    Private Const COLOpeningBalR = 5
    Private Const COLTAmount = 6
    Private Const COLPAmount = 7
    Private Const COLBalnce = 8
    '#End Region

    '#Region "Const For Customer Item Details"
    Private Const COLItemCode = 1
    Private Const COLDes = 2
    Private Const ColUomCust = 3
    Private Const COLCusQty = 4
    Private Const COLTA = 5
    '#End Region
    Private Const ColInvNo = 1
    Private Const ColInvDate = 2
    Private Const colcustomername = 3
    Private Const ColBranchName = 4
    Private Const colGrossAmt = 5
    Private Const COlTaxAmount = 6
    Private Const COlNetAmount = 7
    Private Const colpono = 8
    Private Const colpreparedby = 9
    '#Region "const for cusomerLedger Report"
    Private Const COLVocNo = 1
    Private Const COLVocDate = 2
    Private Const COLNarr = 3
    Private Const COLDebit = 4
    Private Const COLCredit = 5
    ''' <summary>
    ''' Decimal keeps summed money amounts free of binary rounding error.
    ''' </summary>
    Dim CreditT As Decimal
    Dim DebitT As Decimal
    Dim CBT As Decimal
    Dim ToTtl As Decimal
    '#End Region
    Private OSTAmount As Decimal
    Private OSPAmount As Decimal
    Private OSBAmount As Decimal


End Class
End Namespace
