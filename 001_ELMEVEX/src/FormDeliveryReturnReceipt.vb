' Holds the state and layout of a Windows Forms screen for delivery return receipts: setting and
' counter fields, designer-declared controls, two serial DataTables and fixed column indices for a
' main grid and a serial grid. Construction runs the field initializers and then
' InitializeComponent, which creates the controls. Dispose releases the component container before
' the base form.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports BarcodeLib
Imports IsstControls
Namespace ELMEVEX
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormDeliveryReturnReceipt
    Inherits System.Windows.Forms.Form
    Dim Optype As String
    Dim BoolCaption As Boolean = False
    Dim StrRow As String

    Dim WithDcRate As String

    Dim DirectPrint As String
    Dim Signature As String
    Dim DCType As String
    Dim ExceedDays As Integer
    Dim WithInv As String
    Dim Talt As Integer
    Dim grdAlt As Integer
    Dim NoOfCopys As Integer
    Dim SalesBillRateDetails As String
    Dim WithODC As String
    Dim PastDate As String
    Dim DCNoManual As String
    Dim Cus_Sales_Req As String
    Dim DCAddRows As String
    Dim LastDcno As Integer
    Dim DCNewFormat_Required As String
    ''' <summary>
    ''' VB runs field initializers after MyBase.New and before InitializeComponent, so DCNo is 0,
    ''' BoolCaption is False and the serial tables exist before any control is built.
    ''' </summary>
    Dim DCNo As Integer = 0
    Dim CenterHeader As String


#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent assigns them, so no
    ''' control can be touched in this constructor before that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' Disposing is False when the call comes from finalization, and only then are the
            ' contained components left alone.
            If Disposing Then
                ' The container field may never have been assigned, so it is tested for Nothing
                ' before it is disposed.
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Assigning a WithEvents field wires any Handles-clause handlers to the new control; Friend
    ''' makes each control reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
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
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents TextBoxDRRNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelTRNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDRRDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDRRDate As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDCNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelDcNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerDcDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents Panelserial As System.Windows.Forms.Panel
    Friend WithEvents TextBoxqty As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Buttonexit As System.Windows.Forms.Button
    Friend WithEvents Buttonupdate As System.Windows.Forms.Button
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Friend WithEvents TxtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' ReceiveQty is a different field from ReceivedQty on the next line, and both start at 0.
    ''' </summary>
    Dim ReceiveQty As Integer

    ''' <summary>
    ''' A VB Dim list with one trailing As clause gives every name that type, so all five are
    ''' Integers that start at 0.
    ''' </summary>
    Dim BilledQty, DcQty, Qty, RQty, ReceivedQty As Integer


    ''' <summary>
    ''' Each form instance gets its own two tables with no columns, so code that fills them must
    ''' define columns before adding rows.
    ''' </summary>
    Dim serialdt As New DataTable
    Dim serialdeletedt As New DataTable
    ''' <summary>
    ''' Both names are Strings and start as Nothing.
    ''' </summary>
    Dim SerailId, SerailCon As String

#Region "Columns grdMain"
    'grdMain
    Private Const COLSel As Integer = 1
    ''' <summary>
    ''' The grdMain indices run from COLSel = 1 through COLSerial = 11 with no gaps, so inserting a
    ''' column means shifting every later constant by one.
    ''' </summary>
    Private Const COLCategory As Integer = 2
    Private Const COLItemCode As Integer = 3
    Private Const COLProduct As Integer = 4

    Private Const COLUnit As Integer = 5
    Private Const COLStockQty As Integer = 6
    Private Const COLDCQty As Integer = 7
    Private Const COLBilledQty As Integer = 8
    Private Const COLReceiveQty As Integer = 9
    Private Const COLRemarks As Integer = 10

    Private Const COLSerial As Integer = 11
#End Region


#Region "Columns grdIssuedserial"
    ''' <summary>
    ''' The serial-grid indices are numbered separately from grdMain, so index 2 is
    ''' COLSerial_issuetodep here but COLCategory in the main grid.
    ''' </summary>
    Private Const COLSel_serial As Integer = 1
    Private Const COLSerial_issuetodep As Integer = 2
    Private Const COLSerial_Date As Integer = 3
    Private Const COLExpiry_Date As Integer = 4
#End Region
End Class
End Namespace
