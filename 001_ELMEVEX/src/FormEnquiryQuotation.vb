' Declares the controls of a Windows Forms window, the state it keeps between events, and fixed
' column positions for a grid. The class is Partial, so every field here can be reached from the
' other parts of the same class. That includes the fields declared with Dim. Event handlers
' written with a Handles clause in any part can bind to these controls. The constructor only
' builds the controls, so all later work on them depends on that step having run first.
Imports System.Runtime.InteropServices.Marshal

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEnquiryQuotation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so any part of this partial class can attach handlers
    ''' with a Handles clause. Assigning a new instance to one of these fields moves those handlers
    ''' to the new object and detaches them from the old one.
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
    Friend WithEvents DTDateQuotation As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents txtProduct As System.Windows.Forms.TextBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextQuotationNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextConectPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents TextAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextEmailId As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextEnqNo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Textpaytearms As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextTerms As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the other fields, this is an ActiveX spreadsheet wrapped by an AxHost-derived class,
    ''' so the COM control must be registered on the machine for the form to be built.
    ''' </summary>
    Friend WithEvents griddetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TextNetAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextGSTAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextDiscAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextGrossAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents TextPinCon As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextCity As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents TextCessAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextCountry As System.Windows.Forms.TextBox
    Friend WithEvents TextPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents EnqDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadioButtonDrop As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonConfirm As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPipeline As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents lblFileType As System.Windows.Forms.Label
    Friend WithEvents cbFileType As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxlogo As System.Windows.Forms.PictureBox
    Friend WithEvents Lbproductname As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these fields Private. They are shared by all parts of this class
    ''' but hidden from other types, and each keeps its value for the life of the form instance,
    ''' across event calls.
    ''' </summary>
    Dim optype As String

    Dim NoOFRow As Double = 0
    Dim Calculation As Boolean = False 'false---> When u Type in Grid
    ''' <summary>
    ''' Declared without New, so it holds Nothing until some code assigns a DataSet. Reading its
    ''' Tables before then throws a NullReferenceException.
    ''' </summary>
    Dim StateDS As DataSet
    Dim Voc_Id As Long = 0
    Dim AddressReq As String
    ''' <summary>
    ''' In VB.NET one As clause covers every name in the list, so fileType, filename and filePath
    ''' are all String, and each starts as Nothing.
    ''' </summary>
    Dim fileType, filename, filePath As String
    Dim gQuoID As Integer
    Dim Up_FilePath As String = ""
    ''' <summary>
    ''' The column positions run from 1 through 12 with no gaps, and ColWithImg is last. Adding a
    ''' column in the middle means shifting every later constant by one. For example, inserting one
    ''' after COLHsn makes COLAct_Qty 6 and ColWithImg 13.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLItemCode As Integer = 2
    Private Const COLProduct As Integer = 3
    Private Const COLHsn As Integer = 4
    Private Const COLAct_Qty As Integer = 5
    Private Const COLActUnit As Integer = 6
    Private Const COLActRate As Integer = 7
    Private Const COLDiscPer As Integer = 8
    Private Const COLGSTPer As Integer = 9
    Private Const COLExPer As Integer = 10
    Private Const COLAMOUNT As Integer = 11
    Private Const ColWithImg As Integer = 12

    ''' <summary>
    ''' Until InitializeComponent runs, every control field above is still Nothing. Any code in this
    ''' constructor that touches controls must therefore come after this call, not before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
