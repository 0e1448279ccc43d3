' Declares the control fields, working state and grid column indices of a Windows Forms window,
' along with its constructor and disposal logic. The constructor runs the designer's
' InitializeComponent, which creates and lays out every control declared here. The WithEvents
' fields let handler methods bind to control events through Handles clauses. The private fields
' and column constants are read by form logic kept in the rest of this partial class. Dispose
' releases the component container before handing off to the base form.
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Web

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormEnquiry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets any method with a Handles clause naming them receive
    ''' their events. Reassigning one of these fields moves its handlers to the new control.
    ''' </summary>
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents Panelheader As System.Windows.Forms.Panel
    Friend WithEvents Panelbodyheader As System.Windows.Forms.Panel
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents PanelFooter As System.Windows.Forms.Panel
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents PanelBdy As System.Windows.Forms.Panel
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents GroupBoxAddDelete As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAddRow As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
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
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Labelheader As System.Windows.Forms.Label
    Friend WithEvents ButtonLoadAll As System.Windows.Forms.Button
    Friend WithEvents DateTimePickerBDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextboxName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents txtProduct As System.Windows.Forms.TextBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEnqNO As System.Windows.Forms.TextBox
    Friend WithEvents lblEnqNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAreaCode As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnColdCall As System.Windows.Forms.Button
    Friend WithEvents TextBoxAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmailId As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTotAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCountry As System.Windows.Forms.TextBox
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TextBoxCity As TextBox
    Friend WithEvents Lblcon As Label
    Friend WithEvents TxtRepeetenquiryno As TextBox
    Friend WithEvents Lbrepeeteno As Label
    Friend WithEvents RbExiting As RadioButton
    Friend WithEvents Rbnew As RadioButton
    Friend WithEvents LbCutomerType As Label
    Friend WithEvents lblFileType As Label
    ''' <summary>
    ''' This grid is an ActiveX spread control, hosted through the AxFPUSpreadADO wrapper. Its
    ''' columns are addressed by the COL constants declared further down.
    ''' </summary>
    Friend WithEvents griddetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents btnDownload As Button
    Friend WithEvents btnUpload As Button
    Friend WithEvents cbFileType As ComboBox
    Friend WithEvents PanelImage As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBoxlogo As PictureBox
    Friend WithEvents Lbproductname As Label
    Friend WithEvents Label18 As Label

    ''' <summary>
    ''' These fields hold per-instance working state and start at their type defaults: Nothing for
    ''' the strings and DataSets, and 0 for the number.
    ''' </summary>
    Private optype As String
    Dim NoOFRow As Double = 0
    ''' <summary>
    ''' Both DataSets stay Nothing until code assigns them, so any read made before that must allow
    ''' for Nothing.
    ''' </summary>
    Dim StateDS As DataSet
    Dim CountryDS As DataSet
    Private Enqstatus As String
    Private CustomerType As String
    Dim fileType As String
    Dim filename As String
    Dim filePath As String


    ''' <summary>
    ''' gQuoID stays 0 until it is assigned, so 0 is what any read sees before then.
    ''' </summary>
    Private gQuoID As Integer
    ''' <summary>
    ''' Grid column indices start at 1 and run consecutively; for example, COLAmount = 8 addresses
    ''' the eighth column. If a grid column is inserted or reordered, every constant from that
    ''' position onward must shift together, or cells will be read from the wrong column.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLItemCode As Integer = 2
    Private Const COLProduct As Integer = 3
    Private Const COLHsn As Integer = 4
    Private Const COLQuantity As Integer = 5
    Private Const COlUnit As Integer = 6
    Private Const COLRate As Integer = 7
    Private Const COLAmount As Integer = 8

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above is Nothing until it
    ''' creates the controls. Any setup code added to this constructor belongs after the call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that the base form's disposal runs even if disposing the
        ' component container throws.
        Try
            ' Owned components are released only on an explicit Dispose, where disposing is True,
            ' and not when this is reached from finalization. The Nothing check covers a form on
            ' which no component was ever added to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and the child controls, so it must
            ' always be reached, which is why it sits in the Finally block.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
