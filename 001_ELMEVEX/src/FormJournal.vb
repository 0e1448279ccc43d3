' Declares the designer half of a Windows Forms form for entering journal vouchers. It holds the
' form's controls as WithEvents fields, a few per-form settings and IDs kept as private state, and
' fixed column positions for the voucher grid. The constructor builds the controls, and the
' Dispose override tears down their container. The shared fields carry state between event
' handlers declared elsewhere in the partial class, so they keep their values for as long as the
' form instance lives.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports System.Net.Mail

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormJournal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws, so the window handle is still released.
        Try
            ' components stays Nothing when no designer-managed non-visual components were
            ' created. When disposing is False the call comes from the finalizer, where other
            ' managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call comes last, after this form's own components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class attach to these controls through
    ''' Handles clauses. Until the constructor has built the form, each of these fields is Nothing.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A legacy ToolBar raises one ButtonClick event for all of its buttons, so handlers must tell
    ''' ToolBarButton1 through ToolBarButton10 apart by which button object was clicked.
    ''' </summary>
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelReceiptDate As System.Windows.Forms.Label

    Friend WithEvents txtVoucherNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelReceiptNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerVoucherDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelBank As System.Windows.Forms.Label
    Friend WithEvents TextBoxBank As System.Windows.Forms.TextBox

    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxBalanceAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelBalanceAmount As System.Windows.Forms.Label

    Friend WithEvents GroupBoxTotal As System.Windows.Forms.GroupBox
    Friend WithEvents Label1BillAmount As System.Windows.Forms.Label
    Friend WithEvents txtDebitAmt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAlreadyPaidAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1PayNow As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label1AlreadyPaidAmount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAddDelete As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    ''' <summary>
    ''' ActiveX spreadsheet grid holding the voucher lines. Its columns are addressed through the
    ''' COL constants below rather than by name.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPlus As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents ButtonLoadAll As System.Windows.Forms.Button
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkAgainstBill As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DTPPostingDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCreditAmt As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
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
    ''' The short type names Panel and Label resolve only through a project-level import of
    ''' System.Windows.Forms, because none of this file's Imports covers that namespace.
    ''' </summary>
    Friend WithEvents PanelOnaccount As Panel
    Friend WithEvents LabelOnAccountValue As Label
    Friend WithEvents LabelOnaccount As Label

    ''' <summary>
    ''' Unlike the settings below, Optype has no initializer, so it starts as Nothing. VB string
    ''' comparison still treats Nothing as equal to "".
    ''' </summary>
    Dim Optype As String

    ''' <summary>
    ''' These flags start as empty strings, so any text comparison against them succeeds or fails
    ''' cleanly before they are assigned.
    ''' </summary>
    Dim WithDcRate As String = ""
    Dim DirectPrint As String = ""
    Dim Signature As String = ""
    Dim ReceiptType As String = ""
    Dim CashinJV As String = ""

    ''' <summary>
    ''' Both names take the Integer type from this single declaration and start at 0.
    ''' </summary>
    Dim Talt, Tshift As Integer


    ''' <summary>
    ''' Voc_Id and GroupId start at 0 until they are assigned.
    ''' </summary>
    Dim Voc_Id As Long = 0
    Dim GroupId As Long = 0
    Dim UpdatedIntally As String
    Dim WithAccounts As String


    Dim JV_No_Manual_Required As String
    Dim JV_Load_Previous_year As String

    ''' <summary>
    ''' Being Public, JVId can be read or set by code outside the form, and it defaults to 0.
    ''' </summary>
    Public JVId As Integer = 0
    Dim EditFiscalYear As String

#Region "Variable for Grid column Indexes"
    ''' <summary>
    ''' Grid column indexes start at 1 and run without gaps to 11. Inserting a grid column means
    ''' shifting every constant after the insertion point, or reads and writes will land in the
    ''' wrong cells.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const colRefType As Integer = 2
    Private Const COLAccounts As Integer = 3
    Private Const COLCurrBal As Integer = 4
    Private Const COLType As Integer = 5
    Private Const COLparticulars As Integer = 6
    ''' <summary>
    ''' The visible amount columns are ordered Debit 7 then Credit 8, but the Act pair is reversed:
    ''' COLActCredit is 9 and COLActDebit is 10. Code that assumes the same order in both pairs
    ''' would mix up debit and credit.
    ''' </summary>
    Private Const COLDebit As Integer = 7
    Private Const COLCredit As Integer = 8
    Private Const COLActCredit As Integer = 9
    Private Const COLActDebit As Integer = 10
    ''' <summary>
    ''' COLBalanceAmount, at 11, is the highest index here, so the grid needs at least 11 columns
    ''' for every constant to point at a real column.
    ''' </summary>
    Private Const COLBalanceAmount As Integer = 11
#End Region

    ''' <summary>
    ''' The public parameterless constructor runs InitializeComponent before anything else, so no
    ''' control field may be used by code that could run earlier.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

End Namespace
