' Declares the controls, state fields and grid column indexes for a balance sheet report form, and
' handles its construction and disposal. The constructor builds the controls through
' InitializeComponent. Dispose releases the designer's component container before the base form
' tears down its own resources.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BalanceSheetReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in the class bind to these controls with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents BtnView As System.Windows.Forms.Button
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents DTPFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents txtAssetAmt As System.Windows.Forms.TextBox
    Friend WithEvents TxtLiaAmt As System.Windows.Forms.TextBox
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents PnlPandL As System.Windows.Forms.Panel
    Friend WithEvents CloseButton1 As CloseButton.CloseButton
    Friend WithEvents PnlDtl As System.Windows.Forms.Panel
    Friend WithEvents CloseButton2 As CloseButton.CloseButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblPandLHdr As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCreditGroup As System.Windows.Forms.TextBox
    Friend WithEvents TxtDebitGroup As System.Windows.Forms.TextBox
    Friend WithEvents PnlLedgerStock As System.Windows.Forms.Panel
    Friend WithEvents CloseButton3 As CloseButton.CloseButton
    Friend WithEvents TxtClosingCredit As System.Windows.Forms.TextBox
    Friend WithEvents TxtClosingDebit As System.Windows.Forms.TextBox
    Friend WithEvents TxtOpeningCredit As System.Windows.Forms.TextBox
    Friend WithEvents TxtOpeningDebit As System.Windows.Forms.TextBox
    Friend WithEvents PnlMain As System.Windows.Forms.Panel

    ''' <summary>
    ''' These Dim fields are private to the form and start as Nothing or zero until code assigns
    ''' them.
    ''' </summary>
    Dim Optype, WithDcRate, DirectPrint, Signature, DCType, WithInv, WithODC, PastDate, ToDt, DrillAccParent, IntegrateAccountswithInventry As String
    Dim Talt, grdAlt, NoOfCopys, DrillDownlevel As Integer
    Dim SalesBillRateDetails As String
    Dim ExceedDays As Integer
    ''' <summary>
    ''' Explicitly starts False, which is the same as the Boolean default.
    ''' </summary>
    Dim BoolCaption As Boolean = False

    ''' <summary>
    ''' These 1-based column indexes lay out a four-column grid: liability names and amounts on the
    ''' left, asset names and amounts on the right.
    ''' </summary>
    Private Const COLLiabilities As Integer = 1
    Private Const COLLia_Amt As Integer = 2
    Private Const COLAssets As Integer = 3
    Private Const COLAsset_Amt As Integer = 4

    ''' <summary>
    ''' These indexes describe a three-column layout of ledger, debit and credit.
    ''' </summary>
    Private Const COLLedger As Integer = 1
    Private Const COLDebit As Integer = 2
    Private Const COLCredit As Integer = 3

    Private Const COLParticular1 As Integer = 1
    Private Const COLAmount1 As Integer = 2
    Private Const COLParticular2 As Integer = 3
    Private Const COLAmount2 As Integer = 4

    ''' <summary>
    ''' Unlike the Private sets, this set is Public, so code outside the form can read it.
    ''' </summary>
    Public Const colParticulars1 As Integer = 1
    Public Const colAmt1 As Integer = 2
    Public Const colParticulars2 As Integer = 3
    Public Const colAmt2 As Integer = 4

    ''' <summary>
    ''' These constants have no As clause, so each takes its type, Integer, from its literal.
    ''' </summary>
    Private Const COLlsparticulars = 1
    Private Const COLlsOpeningDebit = 2
    Private Const COLlsOpeningCredit = 3
    Private Const COLlsClosingDebit = 4
    Private Const COLlsClosingCredit = 5

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing when no designer component needed a container. When
            ' disposing is False, the call comes from finalization, and the managed container is
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is still disposed even if
            ' components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
