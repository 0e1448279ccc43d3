' Holds the designer-side declarations for a Windows Form built around Excel export: its controls,
' a form-level Excel worksheet reference, and integer column positions for several grid layouts.
' The constructor calls InitializeComponent, which populates the WithEvents control fields. Until
' then those fields are Nothing. Dispose releases the components container before handing off to
' the base Form.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so methods with Handles clauses naming them attach
    ''' to their events automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents ButtonGSTR1Show As System.Windows.Forms.Button
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents GridInvDtl As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents GridExmpInvDtl As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents WovenService1 As ELMEVEX.WovenServ.WovenService
    Friend WithEvents TextBoxHSNCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelHSNCode As System.Windows.Forms.Label

    ''' <summary>
    ''' One worksheet reference is kept at form level, so every method of the form shares the same
    ''' sheet. It stays Nothing until some code assigns it.
    ''' </summary>
    Private ws As Excel.Worksheet

#Region "Constants "

    ''' <summary>
    ''' Each column constant is a 1-based position. The groups restart at 1, so the same number
    ''' names different columns in different layouts. A value only makes sense inside its own group,
    ''' and within each group the values are consecutive.
    ''' </summary>
    Private Const ColName As Integer = 1
    Const COLNOVoucher As Integer = 2


    ''' <summary>
    ''' Like every Const in this class declared without a modifier, these are Private in VB, the
    ''' same as the ones marked Private explicitly. This group spans nine columns, running from
    ''' ColVName = 1 to ColInvoiceAmount = 9.
    ''' </summary>
    Const ColVName As Integer = 1
    Const ColCount As Integer = 2
    Const ColTaxableAmt As Integer = 3
    Const ColIGST As Integer = 4
    Const ColCGST As Integer = 5
    Const ColSGST As Integer = 6
    Const ColCESS As Integer = 7
    Const ColOverallTax As Integer = 8
    Const ColInvoiceAmount As Integer = 9

    ''' <summary>
    ''' The COLHSN group ends at column 12, while the COLHSNHyl group below reaches 13.
    ''' </summary>
    Const COLHSNPHSNCode As Integer = 1
    Const COLHSNTypeofSupply As Integer = 2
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

    Const COLHSNHylVoucherNo As Integer = 1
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

    Const COLDocSmyNatureOfDocument As Integer = 1
    Const COLDocSmyFrom As Integer = 2
    Const COLDocSmyTo As Integer = 3
    Const COLDocSmyTotalNo As Integer = 4
    Const COLDocSmyCancelled As Integer = 5

    Const COLDescription As Integer = 1
    Const COLNoofVoucher As Integer = 2
    Const COLNilSplsGSTper As Integer = 3
    Const COLotherNil As Integer = 4
    Const COLNonGSTspls As Integer = 5

    Const COLVoucherNo As Integer = 1
    Const COLVoucherDate As Integer = 2
    Const COLLedger As Integer = 3
    Const COLGSTIN As Integer = 4
    Const COLVoucherType As Integer = 5
    Const COLNetAmount As Integer = 6

    ''' <summary>
    ''' The b2b positions run from 1 to 8, the b2cl and b2cs positions from 1 to 7, and the Cdnr and
    ''' Cdnur positions from 1 to 9.
    ''' </summary>
    Private Const Colb2b1 As Integer = 1
    Private Const Colb2b2 As Integer = 2
    Private Const Colb2b3 As Integer = 3
    Private Const Colb2b4 As Integer = 4
    Private Const Colb2b5 As Integer = 5
    Private Const Colb2b6 As Integer = 6
    Private Const Colb2b7 As Integer = 7
    Private Const Colb2b8 As Integer = 8

    Private Const Colb2cl1 As Integer = 1
    Private Const Colb2cl2 As Integer = 2
    Private Const Colb2cl3 As Integer = 3
    Private Const Colb2cl4 As Integer = 4
    Private Const Colb2cl5 As Integer = 5
    Private Const Colb2cl6 As Integer = 6
    Private Const Colb2cl7 As Integer = 7
    Private Const Colb2cs1 As Integer = 1
    Private Const Colb2cs2 As Integer = 2
    Private Const Colb2cs3 As Integer = 3
    Private Const Colb2cs4 As Integer = 4
    Private Const Colb2cs5 As Integer = 5
    Private Const Colb2cs6 As Integer = 6
    Private Const Colb2cs7 As Integer = 7
    Private Const ColCdnr1 As Integer = 1
    Private Const ColCdnr2 As Integer = 2
    Private Const ColCdnr3 As Integer = 3
    Private Const ColCdnr4 As Integer = 4
    Private Const ColCdnr5 As Integer = 5
    Private Const ColCdnr6 As Integer = 6
    Private Const ColCdnr7 As Integer = 7
    Private Const ColCdnr8 As Integer = 8
    Private Const ColCdnr9 As Integer = 9

    Private Const ColCdnur1 As Integer = 1
    Private Const ColCdnur2 As Integer = 2
    Private Const ColCdnur3 As Integer = 3
    Private Const ColCdnur4 As Integer = 4
    Private Const ColCdnur5 As Integer = 5
    Private Const ColCdnur6 As Integer = 6
    Private Const ColCdnur7 As Integer = 7
    Private Const ColCdnur8 As Integer = 8
    Private Const ColCdnur9 As Integer = 9

    'For Invoice Details
    Const COLInvDtlVoucherNo As Integer = 1


    ''' <summary>
    ''' The COLInvDtl group runs from 1 to 14, without gaps.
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

    'For Invoice Details
    Const COLExmpInvDtlVoucherNo As Integer = 1
    ''' <summary>
    ''' The COLExmpInvDtl group runs from 1 to 7. Its position 4 is spelled
    ''' COLExmpIncDtlVoucherType.
    ''' </summary>
    Const COLExmpInvDtlVoucherDate As Integer = 2
    Const COLExmpInvDtlLedger As Integer = 3

    Const COLExmpIncDtlVoucherType As Integer = 4

    Const COLExmpInvDtlGSTPer As Integer = 5

    Const COLExmpInvDtltaxableAmt As Integer = 6

    Const COLExmpInvDtlRegisType As Integer = 7
#End Region
    Private Host As String

    ''' <summary>
    ''' InitializeComponent has to run before any control field is used, since every WithEvents
    ''' field is Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose still runs even if disposing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, and the managed container
            ' is left alone. The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Form's Dispose then releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
