' Declares the controls and state fields of the purchase receipt form. The controls are a header
' with a caption, a toolbar and an image list, and a body with receipt, DC, supplier, branch,
' warehouse, currency and state inputs. Below them sit buttons for adding and deleting rows and a
' footer of amount labels. Because the class is Partial and carries the Windows Forms Designer
' attribute, these fields merge with the other declarations of FormPurchaseReceipt into one class.
' Besides the controls, it holds string settings, a DataSet and two groups of integer column
' positions, so grid cells can be addressed by name rather than by bare number.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Resources
Imports System.Math
Imports System.Threading


Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormPurchaseReceipt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is Friend WithEvents, so other code in the assembly can reach it. A
    ''' method with a Handles clause on the field follows whatever instance the field holds.
    ''' Assigning a new control detaches the handlers from the old one and attaches them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolBar raises one ButtonClick event for all its buttons, including ToolBarButton10
    ''' declared further down. A handler must therefore tell the buttons apart through the event
    ''' arguments, not through separate Click events.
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
    Friend WithEvents LabelDCDate As System.Windows.Forms.Label
    Friend WithEvents TextBoxDCNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelDCNo As System.Windows.Forms.Label
    Friend WithEvents DTDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelGRDate As System.Windows.Forms.Label
    Friend WithEvents TextboxGRNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelGRNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemark As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSupplierCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelSupplierCode As System.Windows.Forms.Label
    Friend WithEvents DTGRDate As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' ButtonAddRow and ButtonDeleteRow sit inside this GroupBox. Hiding or disabling the box hides
    ''' or disables both buttons together.
    ''' </summary>
    Friend WithEvents GroupBoxAddDeleteRow As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAddRow As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can change label text
    ''' directly. It fires only while Enabled is True.
    ''' </summary>
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPluse As System.Windows.Forms.Label
    Friend WithEvents LabelEqual As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents LabelVatAmount As System.Windows.Forms.Label
    Friend WithEvents LabelCstAmount As System.Windows.Forms.Label
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents LabelDCError As System.Windows.Forms.Label
    Friend WithEvents LabelSupplierName As System.Windows.Forms.Label
    Friend WithEvents LabelSupplierNameError As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanelSpread As System.Windows.Forms.Panel
    Friend WithEvents TxtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CloseButton1 As CloseButton.CloseButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents Buttonexit As System.Windows.Forms.Button
    Friend WithEvents Buttonupdate As System.Windows.Forms.Button
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblAED As System.Windows.Forms.Label
    Friend WithEvents lblDefaultAmt As System.Windows.Forms.Label
    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Friend WithEvents TxtWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButtons inside the same GroupBox form one exclusive set: checking one clears the others
    ''' in that box.
    ''' </summary>
    Friend WithEvents GrpInvoiceType As System.Windows.Forms.GroupBox
    Friend WithEvents RbtImport As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBoxsupplierName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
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
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label


    ''' <summary>
    ''' Dim at class level makes these Private fields of the form. Strings declared without an
    ''' initializer hold Nothing until some code assigns them.
    ''' </summary>
    Dim Amened As String
    Dim WithInv As String
    Dim VatLedAuto As String
    ''' <summary>
    ''' A single As clause covers every name before it, so all four of these fields are String.
    ''' </summary>
    Dim AllowPurPrice, AllowPurAprv, AllowSalesPrice, RateReq As String
    ''' <summary>
    ''' DupProduct and ProductCodeRequired share the first As String, and PurReceiptType has its
    ''' own, so all three are String.
    ''' </summary>
    Dim DupProduct, ProductCodeRequired As String, PurReceiptType As String
    ''' <summary>
    ''' StateDS starts as Nothing. Any read of its tables must come after code has created and
    ''' filled it, or it fails with a null reference.
    ''' </summary>
    Dim StateDS As DataSet
    Dim AutoRoundOff_Reqd As String, DefaultNewmode As String
    ''' <summary>
    ''' Integer fields with no initializer start at 0.
    ''' </summary>
    Dim Talt As Integer
    Dim TShift As Integer
    Dim threedigit_req_in_PI_rate As String
    Dim Cursorfocusdirecttoinvoice As String
    Dim Item_Code_Not_Required As String
    Dim OtherDescRequiredForPrint As String
    Dim Prd_First_Row_Focus As String
    Dim IR_Load_Previous_year As String
    Dim IRNo_Manual_Required As String

    ''' <summary>
    ''' These are one-based column positions in the main item grid, and only some positions have a
    ''' name. The values jump, for example from COLOtherDesc at 9 to COLS_Rate at 16. Inserting a
    ''' grid column means shifting every constant at or after that point. For example, a new column
    ''' before COLProduct moves 6 through 39 up by one.
    ''' </summary>
    Const COLSel As Integer = 1
    Const COLPur_No As Integer = 2
    Const COLPONO As Integer = 3
    Const COLCategory As Integer = 4
    Const COLItemCode As Integer = 5
    Const COLProduct As Integer = 6
    Const COLBrand As Integer = 7
    Const COLHSNCode As Integer = 8
    Const COLOtherDesc As Integer = 9
    Const COLS_Rate As Integer = 16
    Const COLDiscAmt As Integer = 24
    Const COLExciseLedger As Integer = 25
    ''' <summary>
    ''' In the GST block, each ledger column sits directly before its percentage column: 30 then 31,
    ''' and 32 then 33. COLGSTPer at 26 follows COLExciseLedger at 25.
    ''' </summary>
    Const COLGSTPer As Integer = 26
    Const COLSGSTLedger As Integer = 30
    Const COLSGSTPer As Integer = 31
    Const COLIGSTLedger As Integer = 32
    Const COLIGSTPer As Integer = 33
    ''' <summary>
    ''' COLSerial at 39 is the highest named position in the item grid. A grid with fewer columns
    ''' would put it out of range.
    ''' </summary>
    Const COLSerial As Integer = 39

    ''' <summary>
    ''' This second group restarts at 1, so its values overlap the first group; for example, COLSlNo
    ''' and COLSel are both 1. It has to be applied to a different grid from the item columns,
    ''' because otherwise COLSlNo would address the same cell as the selection column.
    ''' </summary>
    Const COLSlNo As Integer = 1
    Const COLSlDate As Integer = 2
    Const COLExpDate As Integer = 3
    ''' <summary>
    ''' COLIssued at 4 is the last named position in this group. A grid for these constants needs at
    ''' least four columns.
    ''' </summary>
    Const COLIssued As Integer = 4
    Dim CheckType As String
End Class
End Namespace
