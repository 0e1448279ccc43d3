' Declares part of a Windows Forms form class: a set of labels, a button, class-level fields and
' integer constants that fix column positions for four separate column layouts. Because the class
' is partial, all its parts compile into one type, so code in any other part of the class can read
' and write these fields and use these constants. The fields carry no initialisers, so each starts
' at its type's default until other code assigns it.
Imports System.Data.Odbc
Imports System.Media
Imports System.Windows.Forms.ToolBarButton
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports EBizClassLibrary
Imports System.Data.SqlTypes
Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPurchaseBillNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Friend access lets other code in the same assembly reach this label and the button below
    ''' directly.
    ''' </summary>
    Friend WithEvents LabelFreightCharges As System.Windows.Forms.Label
    Friend WithEvents ButtonFreightChrgLoad As System.Windows.Forms.Button

    ''' <summary>
    ''' Private and Dim declare the same kind of private field at class level; Strings start as
    ''' Nothing, numeric fields as 0 and Booleans as False.
    ''' </summary>
    Private Optype As String
    Private BoolCaption As Boolean
    Private serialdt As DataTable
    Dim WithInv As String
    Dim VatLedAuto As String
    Dim VatSepReq As String
    Dim AllowPurPrice As String
    Dim AllowPurAprv As String
    Dim AllowSalesPrice As String
    Dim RateReq As String
    ''' <summary>
    ''' Voc_Id, Roundoffid and Def_Pur_Disc_Id are Long, so they hold 0 until assigned.
    ''' </summary>
    Dim Voc_Id As Long
    Dim DupProduct As String
    Dim Roundoffid As Long
    Dim Def_Pur_Disc_Id As Long
    Dim StateDS As DataSet
    Dim AutoRoundOff_Reqd As String
    Dim threedigit_req_in_PI_rate As String
    Dim Cursorfocusdirecttoinvoice As String
    Dim UpdatedInTally As String
    Dim ProductCodeRequired As String
    ''' <summary>
    ''' Talt and TShift are Integer fields that start at 0.
    ''' </summary>
    Dim Talt As Integer
    Dim TShift As Integer
    Dim DefaultNewmode As String
    Dim CheckType As String
    Dim ReceiptType As String
    Dim CurrentRow As Integer
    Dim getId As String
    Dim Item_Code_Not_Required As String
    Dim OtherDescRequiredForPrint As String
    Dim Prd_First_Row_Focus As String
    Dim AltMsg As Boolean
    Dim AltReturn_Rate As Boolean
    Dim PI_Load_Previous_year As String
    Dim PINo_Manual_Required As String
    Dim Freight_Charges_Accounting_Needed As String
    ''' <summary>
    ''' Public makes PIId readable and writable by any code holding a reference to the form; it
    ''' starts at 0.
    ''' </summary>
    Public PIId As Integer


    ''' <summary>
    ''' First layout: 42 consecutive positions from 1 to 42, none using 0. They are plain literals,
    ''' so inserting a column in the middle means shifting every later constant by hand.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLPONO As Integer = 2
    Private Const COLIRNo As Integer = 3
    Private Const COLCategory As Integer = 4
    Private Const COLItemCode As Integer = 5
    Private Const COLProduct As Integer = 6
    Private Const COLBrand As Integer = 7
    Private Const COLHSNCode As Integer = 8
    Private Const COLOtherDesc As Integer = 9
    Private Const ColActUOM As Integer = 10
    Private Const COLUnit As Integer = 11
    Private Const COLS_Unit As Integer = 12
    Private Const ColActQuantity As Integer = 13
    Private Const ColActP_MRP As Integer = 14
    Private Const ColActRate As Integer = 15
    Private Const COLRate As Integer = 16
    Private Const COLS_Rate As Integer = 17
    Private Const COLRateinAED As Integer = 18
    Private Const ColActSalesRate As Integer = 19
    Private Const COLSalesPriRate As Integer = 20
    Private Const COLSalesSecRate As Integer = 21
    Private Const COLOrderQunatity As Integer = 22
    Private Const COLCSTPer As Integer = 23
    Private Const COLDiscountPer As Integer = 24
    Private Const COLDiscAmt As Integer = 25
    Private Const COLExciseLedger As Integer = 26
    Private Const COLGSTPer As Integer = 27
    Private Const COLExcisePer As Integer = 28
    Private Const COLCGSTLedger As Integer = 29
    Private Const COLCGSTPer As Integer = 30
    Private Const COLSGSTLedger As Integer = 31
    Private Const COLSGSTPer As Integer = 32
    Private Const COLIGSTLedger As Integer = 33
    Private Const COLIGSTPer As Integer = 34
    Private Const COLAlreadyReceivedQunatity As Integer = 35
    Private Const COLReceivedQunatity As Integer = 36
    Private Const COLS_ReceivedQunatity As Integer = 37
    Private Const COLBalanceQunatity As Integer = 38
    ''' <summary>
    ''' COLFreightCharges sits directly before COLAmount, so both move together if a column is added
    ''' above them.
    ''' </summary>
    Private Const COLFreightCharges As Integer = 39
    Private Const COLAmount As Integer = 40
    Private Const COLSerial As Integer = 41
    Private Const COLForReceiptId As Integer = 42

    ''' <summary>
    ''' Second layout, four positions. Its numbers reuse those of the first group, so COLSlNo and
    ''' COLSel are both 1; a constant has meaning only within its own group.
    ''' </summary>
    Private Const COLSlNo As Integer = 1
    Private Const COLSlDate As Integer = 2
    Private Const COLExpDate As Integer = 3
    Private Const COLIssued As Integer = 4


    ''' <summary>
    ''' Third layout, three positions, again starting at 1.
    ''' </summary>
    Private Const COLOSel As Integer = 1
    Private Const COLLedger As Integer = 2
    Private Const COLOAmount As Integer = 3


    ''' <summary>
    ''' Fourth layout, eight positions from 1 to 8.
    ''' </summary>
    Private Const COLPInvNo As Integer = 1
    Private Const COLPInvDate As Integer = 2
    Private Const COLPSupplier As Integer = 3
    Private Const ColPIUOM As Integer = 4
    Private Const COLPQty As Integer = 5
    Private Const ColPmrp As Integer = 6
    Private Const ColPDisc As Integer = 7
    Private Const COLPRate As Integer = 8
    ''' <summary>
    ''' ExRate starts at 0.0, so any product computed with it before it is assigned comes out as
    ''' zero.
    ''' </summary>
    Dim ExRate As Double
    Dim Check As String
End Class
End Namespace
