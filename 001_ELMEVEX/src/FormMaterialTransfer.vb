' Declares the controls, form-level state and grid column indexes for a material transfer form,
' plus its constructor and disposal. The WithEvents fields are the controls that event handlers
' attach to. The plain Dim fields hold settings and running values shared by the form's methods,
' such as the operation type, document number and serial tables. The Const values name the column
' positions used when reading and writing grid cells.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility.VB6
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMaterialTransfer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets handlers bind with Handles clauses. Assigning a new control
    ''' to one of these fields moves its handlers to that control.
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
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label

    Friend WithEvents TextBoxMTRNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelMTRNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerMtrDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panelserial As System.Windows.Forms.Panel
    Friend WithEvents Buttonexit As System.Windows.Forms.Button
    Friend WithEvents Buttonupdate As System.Windows.Forms.Button
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxqty As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PnlStockDtls As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Friend WithEvents TxtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button

    Dim Optype As String

    Dim BoolCaption As Boolean = False, WithDcRate As String
    Dim DirectPrint As String
    Dim Signature As String, DCType As String, ExceedDays As Integer, WithInv As String, Talt As Integer, grdAlt As Integer, NoOfCopys As Integer, SalesBillRateDetails As String, WithODC As String, PastDate As String, DCNoManual As String, Cus_Sales_Req As String, DCAddRows As String, LastDcno As Integer, DCNewFormat_Required As String
    ''' <summary>
    ''' Starts at 0 for every new form instance and holds whole-number document numbers only.
    ''' </summary>
    Dim DCNo As Integer = 0
    Dim SerailId As String

    Dim CenterHeader As String

    ''' <summary>
    ''' Both tables are created when the form is constructed, so they are never Nothing before first
    ''' use. They start with no columns or rows until code adds them.
    ''' </summary>
    Dim serialdeletedt As New DataTable
    Dim serialdt As New DataTable
    Dim bool As Boolean

    ''' <summary>
    ''' The main grid's column positions run from 1 to 16 with no gaps, and no constant here names
    ''' column 0. Inserting a column means shifting every later constant by one.
    ''' </summary>
    Const COLSel As Integer = 1
    Const COLCategory As Integer = 2
    Const COLItemCode As Integer = 3
    Const COLProduct As Integer = 4
    Const COLAct_Unit As Integer = 5
    Const COLUnit As Integer = 6
    Const COLSecUnit As Integer = 7
    ''' <summary>
    ''' Stock quantity columns 8 to 10 line up with transfer quantity columns 11 to 13, three apart.
    ''' For example, COLPriStockQty 9 plus 3 gives COLPriTransQty 12.
    ''' </summary>
    Const COLActStockQty As Integer = 8
    Const COLPriStockQty As Integer = 9
    Const COLStockQty As Integer = 10

    Const COLActTransQty As Integer = 11
    Const COLPriTransQty As Integer = 12
    Const COLTransQty As Integer = 13
    Const COLRemarks As Integer = 14
    Const COLSerial As Integer = 15
    Const COLAddTrans As Integer = 16

    ''' <summary>
    ''' These serial grid positions reuse 1 to 4, the same numbers as COLSel to COLAct_Unit. Each
    ''' set therefore only names the right cell against its own column layout.
    ''' </summary>
    Const COLSel_serial As Integer = 1
    Const COLSerial_issuetodep As Integer = 2
    Const COLSerial_Date As Integer = 3
    Const COLExpiry_Date As Integer = 4
    ''' <summary>
    ''' COLWareHouse to COLSecStock reuse 1 to 3, overlapping both the main and the serial
    ''' constants. For example, COLWareHouse and COLSel_serial are both 1.
    ''' </summary>
    Const COLWareHouse As Integer = 1
    Const COLPriStock As Integer = 2
    Const COLSecStock As Integer = 3

    ''' <summary>
    ''' Calls InitializeComponent first, before any other member touches the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component list throws.
        Try
            ' Components are released only when disposing is True, that is, on an explicit Dispose
            ' rather than finalization. They are skipped when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
