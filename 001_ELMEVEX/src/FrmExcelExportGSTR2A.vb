' Declares the controls, a worksheet field, two string fields and many groups of integer column
' constants for a Windows Forms window. Each constant group describes its own table layout: it
' starts at 1 and counts up by one, so the same number appears in many groups and a constant only
' has meaning inside its group. The constructor runs InitializeComponent before anything else.
' Dispose releases the components container and then always reaches the base form's Dispose.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.OleDb
Imports Microsoft.office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing.Imaging
Imports System.Web.UI.WebControls
Imports Newtonsoft.Json
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach automatically whenever one of these
    ''' fields is assigned. The types are fully qualified because System.Web.UI.WebControls is also
    ''' imported, and it also defines Button, Label, TextBox and Panel.
    ''' </summary>
    Friend WithEvents ButtonGSTR1Show As System.Windows.Forms.Button
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents FileSelect As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnReconciliate As System.Windows.Forms.Button
    Friend WithEvents TextBoxHSNCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelHSNCode As System.Windows.Forms.Label
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents LblMsg As System.Windows.Forms.Label

    ''' <summary>
    ''' A single form-level worksheet reference, so any member that assigns it replaces the sheet
    ''' every other member sees.
    ''' </summary>
    Dim ws As Excel.Worksheet
    ''' <summary>
    ''' A two-column group in which name is position 1 and voucher number is position 2.
    ''' </summary>
    Const ColName As Integer = 1
    Const COLNOVoucher As Integer = 2

    'GSTR1A Tab1
    Const ColVName As Integer = 1 'VName
    ''' <summary>
    ''' Ten consecutive positions starting at ColVName = 1, ending with ColITC at 10.
    ''' </summary>
    Const ColCount As Integer = 2
    Const ColTaxableAmt As Integer = 3
    Const ColIGST As Integer = 4
    Const ColCGST As Integer = 5
    Const ColSGST As Integer = 6
    Const ColCESS As Integer = 7
    Const ColOverallTax As Integer = 8
    Const ColInvoiceAmount As Integer = 9
    Const ColITC As Integer = 10

    '#####################

    'GSTR1A Tab1 HSN
    Const COLHSNPHSNCode As Integer = 1
    ''' <summary>
    ''' Continues from COLHSNPHSNCode = 1 up to COLHSNExciseAmt at 12. Inserting a column means
    ''' renumbering every later entry, or two names will share a position.
    ''' </summary>
    Const COLTypeOfSupply As Integer = 2
    Const COLHSNDescription As Integer = 3
    Const COLHSNUQC As Integer = 4
    Const COLHSNQty As Integer = 5
    Const COLHSNNetAmount As Integer = 6
    Const COLHSNGSTPer As Integer = 7
    Const COLHSNTaxableValue As Integer = 8
    Const COLHSNIGST As Integer = 9
    Const COLHSNCGST As Integer = 10
    Const COLHSNSGST As Integer = 11
    Const COLHSNExciseAmt As Integer = 12
    'GSTR1A Tab1 HSN( HylPortal)
    Const COLHSNHylVoucherNo As Integer = 1
    ''' <summary>
    ''' This group restarts at 1, so COLHSNHylVoucherNo equals COLHSNPHSNCode even though they
    ''' belong to different layouts.
    ''' </summary>
    Const COLHSNHylVoucherDate As Integer = 2
    Const COLHSNHylLedger As Integer = 3
    Const COLHSNHylGSTIN As Integer = 4
    Const COLHSNHylVoucherType As Integer = 5
    Const COLHSNHylUQC As Integer = 6
    Const COLHSNHyltotalQty As Integer = 7
    Const COLHSNHyltotalAmt As Integer = 8
    Const COLHSNHyltaxableAmt As Integer = 9
    Const COLHSNHylIGST As Integer = 10
    Const COLHSNHylCGST As Integer = 11
    Const COLHSNHylSGST As Integer = 12
    Const COLHSNHylExciseAmt As Integer = 13
    '###########################
    'GSTR1A Tab9 Document Summary
    Const COLDocSmyNatureOfDocument As Integer = 1
    ''' <summary>
    ''' A five-column layout in which from and to sit side by side at 2 and 3.
    ''' </summary>
    Const COLDocSmyFrom As Integer = 2
    Const COLDocSmyTo As Integer = 3
    Const COLDocSmyTotalNo As Integer = 4
    Const COLDocSmyCancelled As Integer = 5

    'GSTR1A Tab10 NIL Supplies

    Const COLDescription As Integer = 1
    ''' <summary>
    ''' A five-column layout.
    ''' </summary>
    Const COLNoofVoucher As Integer = 2
    Const COLNilSplsGSTper As Integer = 3
    Const COLotherNil As Integer = 4
    Const COLNonGSTspls As Integer = 5

    'GSTR1A Tab11 (GSTR1A) B2B Hyl Portal
    Const COLVoucherNo As Integer = 1
    ''' <summary>
    ''' A six-column voucher layout.
    ''' </summary>
    Const COLVoucherDate As Integer = 2
    Const COLLedger As Integer = 3
    Const COLGSTIN As Integer = 4
    Const COLVoucherType As Integer = 5
    Const COLNetAmount As Integer = 6
    ''' <summary>
    ''' Twelve plain positions, Colb2b1 = 1 through Colb2b12 = 12, where each name's number is its
    ''' position.
    ''' </summary>
    Const Colb2b1 As Integer = 1
    Const Colb2b2 As Integer = 2
    Const Colb2b3 As Integer = 3
    Const Colb2b4 As Integer = 4
    Const Colb2b5 As Integer = 5
    Const Colb2b6 As Integer = 6
    Const Colb2b7 As Integer = 7
    Const Colb2b8 As Integer = 8
    Const Colb2b9 As Integer = 9
    Const Colb2b10 As Integer = 10
    Const Colb2b11 As Integer = 11
    Const Colb2b12 As Integer = 12
    '###########################
    'GSTR1A Tab12 (GSTR1A) B2CL Hyl Portal
    Const Colb2cl1 As Integer = 1
    ''' <summary>
    ''' Seven positions in the same name-equals-position pattern.
    ''' </summary>
    Const Colb2cl2 As Integer = 2
    Const Colb2cl3 As Integer = 3
    Const Colb2cl4 As Integer = 4
    Const Colb2cl5 As Integer = 5
    Const Colb2cl6 As Integer = 6
    Const Colb2cl7 As Integer = 7

    'GSTR1A Tab13 (GSTR1A) B2CS Hyl Portal
    Const Colb2cs1 As Integer = 1
    ''' <summary>
    ''' Seven positions in the same name-equals-position pattern.
    ''' </summary>
    Const Colb2cs2 As Integer = 2
    Const Colb2cs3 As Integer = 3
    Const Colb2cs4 As Integer = 4
    Const Colb2cs5 As Integer = 5
    Const Colb2cs6 As Integer = 6
    Const Colb2cs7 As Integer = 7

    'GSTR1A Tab14 (GSTR1A) CDNR Hyl Portal
    Const ColCdnr1 As Integer = 1
    ''' <summary>
    ''' Twelve positions in the same name-equals-position pattern.
    ''' </summary>
    Const ColCdnr2 As Integer = 2
    Const ColCdnr3 As Integer = 3
    Const ColCdnr4 As Integer = 4
    Const ColCdnr5 As Integer = 5
    Const ColCdnr6 As Integer = 6
    Const ColCdnr7 As Integer = 7
    Const ColCdnr8 As Integer = 8
    Const ColCdnr9 As Integer = 9
    Const ColCdnr10 As Integer = 10
    Const ColCdnr11 As Integer = 11
    Const ColCdnr12 As Integer = 12

    'GSTR1A Tab15 (GSTR1A) CDNUR Hyl Portal
    Const ColCdnur1 As Integer = 1
    ''' <summary>
    ''' Nine positions in the same name-equals-position pattern.
    ''' </summary>
    Const ColCdnur2 As Integer = 2
    Const ColCdnur3 As Integer = 3
    Const ColCdnur4 As Integer = 4
    Const ColCdnur5 As Integer = 5
    Const ColCdnur6 As Integer = 6
    Const ColCdnur7 As Integer = 7
    Const ColCdnur8 As Integer = 8
    Const ColCdnur9 As Integer = 9
    '###########################
    'GSTR1A Tab11 (GSTR1A) HSN portal
    Const COLInvDtlVoucherNo As Integer = 1
    ''' <summary>
    ''' Matches the Hyl HSN group up to UQC and quantity, then COLInvDtlGSTPer takes position 8.
    ''' That shifts each later column up by one: total amount goes from 8 to 9 and excise amount
    ''' from 13 to 14, for 14 columns in all.
    ''' </summary>
    Const COLInvDtlVoucherDate As Integer = 2
    Const COLInvDtlLedger As Integer = 3
    Const COLInvDtlGSTIN As Integer = 4
    Const COLInvDtlVoucherType As Integer = 5
    Const COLInvDtlUQC As Integer = 6
    Const COLInvDtltotalQty As Integer = 7
    Const COLInvDtlGSTPer As Integer = 8
    Const COLInvDtltotalAmt As Integer = 9
    Const COLInvDtltaxableAmt As Integer = 10
    Const COLInvDtlIGST As Integer = 11
    Const COLInvDtlCGST As Integer = 12
    Const COLInvDtlSGST As Integer = 13
    Const COLInvDtlExciseAmt As Integer = 14
    '#########################################
    'GSTR18 Tab17 (GSTR1B) Exempt Invoice Detail
    Const COLExmpInvDtlVoucherNo As Integer = 1
    ''' <summary>
    ''' A seven-column layout. COLExmpIncDtlVoucherType is spelled differently from its neighbours
    ''' and must be referenced exactly as written.
    ''' </summary>
    Const COLExmpInvDtlVoucherDate As Integer = 2
    Const COLExmpInvDtlLedger As Integer = 3
    Const COLExmpIncDtlVoucherType As Integer = 4
    Const COLExmpInvDtlGSTPer As Integer = 5
    Const COLExmpInvDtltaxableAmt As Integer = 6
    Const COLExmpInvDtlRegisType As Integer = 7



    '-----------------------------------------------------------------
    'GSTR18 Tab19 (GSTR1B) Invoice -Reverse Charge 
    Const COLInvRCMVoucherNo As Integer = 1
    ''' <summary>
    ''' Twelve columns running from voucher number at 1 to ITC value at 12.
    ''' </summary>
    Const COLInvRCMVoucherDate As Integer = 2
    Const COLInvRCMLedger As Integer = 3
    Const COLInvRCMRegisterType As Integer = 4
    Const COLInvRCMReversCharge As Integer = 5
    Const COLInvRCMTotalAmt As Integer = 6
    Const COLInvRCMGSTper As Integer = 7
    Const COLInvRCMIGSTAmt As Integer = 8
    Const COLInvRCMCGSTAmt As Integer = 9
    Const COLInvRCMSGSTAmt As Integer = 10
    Const COLInvRCMCessAmt As Integer = 11
    Const COLInvRCMITCValue As Integer = 12
    '-----------------------------------------------------------------

    'GSTR18 Tab20 (GSTR1B) Debit -Reverse Charge 
    Const COLDebitRCMVoucherNo As Integer = 1
    ''' <summary>
    ''' Uses the same twelve positions, one for one, as the invoice reverse-charge group above.
    ''' Changing one group without the other makes the two layouts differ.
    ''' </summary>
    Const COLDebitRCMVoucherDate As Integer = 2
    Const COLDebitRCMLedger As Integer = 3
    Const COLDebitRCMRegisterType As Integer = 4
    Const COLDebitRCMReversCharge As Integer = 5
    Const COLDebitRCMTotalAmt As Integer = 6
    Const COLDebitRCMGSTper As Integer = 7
    Const COLDebitRCMIGSTAmt As Integer = 8
    Const COLDebitRCMCGSTAmt As Integer = 9
    Const COLDebitRCMSGSTAmt As Integer = 10
    Const COLDebitRCMCessAmt As Integer = 11
    Const COLDebitRCMITCValue As Integer = 12
    '-----------------------------------------------------------------

    Dim Host As String
    ''' <summary>
    ''' Both strings start as Nothing until something assigns them.
    ''' </summary>
    Dim BtnValidate As String

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent returns, so no code in the
    ''' constructor may touch a control before that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Keeps the debugger from stepping into this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is only disposed on the explicit path (disposing True). On the
            ' finalizer path managed objects are left alone, and a Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last on every path, after the container has been handled.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
