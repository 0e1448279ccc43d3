' Declares the controls and working state of a Windows Forms product entry form. The form has
' header, body and footer panels holding text boxes, combo boxes and check boxes for product
' fields. It also has an image panel with load and clear buttons and an open-file dialog, a
' toolbar, a suggestion list box and a file system watcher. The private fields after the controls
' keep values between event handlers of this partial class: an operation type, "N"-initialised
' flag strings, a shared DataSet and a product id. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component container before the base form.
Imports System.Data.SqlClient

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormProductDetails
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach event handlers to these
    ''' controls. Friend scope makes each control reachable from other code in the same assembly,
    ''' not only from this form.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents TextboxDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents TextBoxCategory As System.Windows.Forms.TextBox
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents LabelQtyOnHand As System.Windows.Forms.Label
    Friend WithEvents LabelPurchaseQty As System.Windows.Forms.Label
    Friend WithEvents TextBoxBrand As System.Windows.Forms.TextBox
    Friend WithEvents LabelBrand As System.Windows.Forms.Label
    Friend WithEvents LabelSalesQty As System.Windows.Forms.Label
    Friend WithEvents LabelOpenningBalance As System.Windows.Forms.Label
    Friend WithEvents LabelPurchaseRate As System.Windows.Forms.Label
    Friend WithEvents LabelUOM As System.Windows.Forms.Label
    Friend WithEvents LabelVATPer As System.Windows.Forms.Label
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents LabelDescriptionError As System.Windows.Forms.Label
    Friend WithEvents LabelUOMError As System.Windows.Forms.Label
    Friend WithEvents LabelCategoryError As System.Windows.Forms.Label
    Friend WithEvents TextBoxQtyonHand As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPurchaseQty As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSalesRate As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSalesQty As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOpenningBalance As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPurchaseRate As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxUOM As System.Windows.Forms.ComboBox
    Friend WithEvents CmbGST As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents lblItemCode As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSerialNo As System.Windows.Forms.CheckBox
    Friend WithEvents TxtWarrantyYear As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtWarrntyMonths As System.Windows.Forms.TextBox
    Friend WithEvents CheckGNL As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxS_UOM As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCovrtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtProcessRate As System.Windows.Forms.TextBox
    Friend WithEvents lblProcRate As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCGST As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSGST As System.Windows.Forms.TextBox
    Friend WithEvents SRin As System.Windows.Forms.Label
    Friend WithEvents PRin As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelImage As System.Windows.Forms.Panel
    Friend WithEvents ButtonClearImage As System.Windows.Forms.Button
    Friend WithEvents ButtonLoadImage As System.Windows.Forms.Button
    Friend WithEvents LabelFilePath As System.Windows.Forms.Label
    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents LinkLabelNotFound As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBoxlogo As System.Windows.Forms.PictureBox
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label10 As Label
    Friend WithEvents Chkboxservicetype As CheckBox
    Friend WithEvents Label11 As Label
    Friend WithEvents ListBoxSuggestions As ListBox
    Friend WithEvents LblValidHSN As Label
    Friend WithEvents tbrGeneral As ToolBar
    Friend WithEvents ToolBarButton1 As ToolBarButton
    Friend WithEvents ToolBarButton2 As ToolBarButton
    Friend WithEvents ToolBarButton3 As ToolBarButton
    Friend WithEvents ToolBarButton4 As ToolBarButton
    Friend WithEvents ToolBarButton5 As ToolBarButton
    Friend WithEvents ToolBarButton6 As ToolBarButton
    Friend WithEvents ToolBarButton7 As ToolBarButton
    Friend WithEvents ToolBarButton8 As ToolBarButton
    Friend WithEvents ToolBarButton9 As ToolBarButton
    Friend WithEvents ToolBarButton10 As ToolBarButton
    Friend WithEvents ToolBarButton11 As ToolBarButton
    Friend WithEvents FileSystemWatcher1 As IO.FileSystemWatcher

    ''' <summary>
    ''' OpType has no initializer, so it stays Nothing until some handler assigns an operation type
    ''' to it.
    ''' </summary>
    Private OpType As String
    ''' <summary>
    ''' InitialDir starts at the root of drive C. It is a per-instance field, so each new form
    ''' starts from that value again.
    ''' </summary>
    Dim InitialDir As String = "C:\"
    Dim TempImg As Image
    Dim Talt As Integer
    ''' <summary>
    ''' ProcessReqd and SerialReqd are text flags, not Booleans, and both start as "N". Any
    ''' comparison against them sees "N" until a handler stores another value.
    ''' </summary>
    Dim ProcessReqd As String = "N"
    Dim SerialReqd As String = "N"
    ''' <summary>
    ''' HsnValidationNotReq and IsValidHSN have no initial value and hold Nothing until first
    ''' assigned.
    ''' </summary>
    Dim HsnValidationNotReq As String
    ''' <summary>
    ''' One DataSet is created with each form instance and shared by every handler that uses this
    ''' field. Tables added to it persist for the life of the form unless code clears them.
    ''' </summary>
    Dim dataSet As New DataSet
    Dim IsValidHSN As String
    ''' <summary>
    ''' productId is a Long that starts at 0 for every new form instance.
    ''' </summary>
    Dim productId As Long = 0
    Dim producturl As String

    ''' <summary>
    ''' InitializeComponent runs first, so the controls declared above exist before any other
    ''' constructor code or handler touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component container
        ' throws, so the base form still releases its own resources.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True).
            ' The Nothing check covers a form whose container was never created, and AndAlso keeps
            ' that check from running when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
