' Declares the controls, private state fields and column-index constants of a Windows Forms form,
' as a partial class marked DesignerGenerated. The controls are Friend WithEvents fields, so code
' anywhere in the same assembly can reach them, and event handlers can bind to them through
' Handles clauses. The private fields start at their type defaults: Nothing for the strings, the
' DataSet and the Image, and zero for the numbers. The constants come in five groups that each
' number columns from 1, so a value only means something within its own group's column layout.
Imports System.IO.StringWriter
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' The toolbar's button fields run from ToolBarButton1 to ToolBarButton9 here, and
    ''' ToolBarButton10 is declared further down among the footer controls.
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
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxHeader As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDCDate As System.Windows.Forms.Label
    Friend WithEvents LabelGRNNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerGRNDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelName As System.Windows.Forms.Label

    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents LabelStockQty As System.Windows.Forms.Label
    Friend WithEvents LabelMRNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerMRNoDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxPOno As System.Windows.Forms.TextBox
    Friend WithEvents LabelPONo As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panelserial As System.Windows.Forms.Panel
    Friend WithEvents TextBoxqty As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtProduct As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Buttonexit As System.Windows.Forms.Button
    Friend WithEvents Buttonupdate As System.Windows.Forms.Button
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PnlStockDtls As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtOtherCharge As System.Windows.Forms.TextBox
    Friend WithEvents LblRefTotal As System.Windows.Forms.Label
    Friend WithEvents ChckboxIgstapplicable As CheckBox
    Friend WithEvents ComboBoxBillType As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents LblBalAmount As Label
    Friend WithEvents PanelOnaccount As Panel
    Friend WithEvents LabelOnAccountValue As Label
    Friend WithEvents LabelOnaccount As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lblCreditDisc As Label

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to the form. Until they are assigned,
    ''' each String here is Nothing and each Integer is 0, so any code that reads them must accept
    ''' those values.
    ''' </summary>
    Dim Optype As String
    Dim WithDcRate As String
    Dim DirectPrint As String
    Dim Signature As String
    Dim DCType As String
    Dim ExceedDays As Integer
    Dim WithInv As String
    Dim Talt As Integer
    Dim TShift As Integer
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
    Dim CenterHeader As String
    Dim SerailId As String
    Dim AutoRoundOff_Reqd As String
    Dim StateDS As DataSet
    Dim Stock_Applicable As String
    Dim UpdatedinTally As String
    Dim BankQrReq As String
    Dim TempBankImg As Image
    Dim VatLedAuto As String

    Dim SelectedProductRow As String

    Dim OtherDescRequiredForPrint As String
    Dim CN_Load_Previous_year As String
    Dim CN_No_Manual_Required As String
    ''' <summary>
    ''' This field is a Long, so it holds 64-bit values, unlike the Integer fields above, which top
    ''' out at 2,147,483,647.
    ''' </summary>
    Dim Sales_Disc_Id As Long

    ''' <summary>
    ''' A constant without an As clause takes the type of its literal, so these are Integer. This
    ''' first group gives 1-based column positions for the item rows, from the selection column up
    ''' to the serial column at 33.
    ''' </summary>
    Const COLSel = 1
    Const COLCategory = 2
    Const COLItemCode = 3
    Const COLProduct = 4
    Const COLHsnCode = 5
    Const COLOtherDesc = 6
    Const COLAct_Unit = 7
    Const COLUnit = 8
    Const COLSecUnit = 9
    ''' <summary>
    ''' Positions 10, 13 to 15, 17, 20, 21 and 25 have no name here, so the numbering has gaps. If a
    ''' column is inserted or removed, every constant after it must shift to match, or reads land on
    ''' the neighbouring column.
    ''' </summary>
    Const COLOrderedQty = 11
    Const ColReceived = 12
    Const ColAct_Rate = 16
    Const ColRate = 18
    Const ColSecRate = 19
    Const COLDiscAmt = 22
    Const COLExciseLedger = 23
    Const COLGSTPer = 24
    Const ColCGSTDesc = 26
    Const ColCGSTPer = 27
    Const COLSGSTDesc = 28
    Const COLSGSTPer = 29
    Const COLIGSTDesc = 30
    Const COLIGSTPer = 31
    Const ColAmt = 32
    Const COLSerial = 33
    ''' <summary>
    ''' A second layout starts again at 1. COLSel_serial and COLSel share the value 1, so using one
    ''' group's constant in place of another's still compiles but addresses a different column.
    ''' </summary>
    Const COLSel_serial = 1
    Const COLSerial_issuetodep = 2
    Const COLSerial_Date = 3
    Const COLExpiry_Date = 4
    ''' <summary>
    ''' The third layout has three columns, named for warehouse, primary stock and secondary stock.
    ''' </summary>
    Const COLWareHouse = 1
    Const COLPriStock = 2
    Const COLSecStock = 3
    ''' <summary>
    ''' The fourth layout has four columns, named for selection, ledger, amount and tax ledger.
    ''' </summary>
    Const COLOSel = 1
    Const COLLedger = 2
    Const COLOAmount = 3
    Const COLOTaxledger = 4
    ''' <summary>
    ''' The fifth layout has eight columns numbered 1 to 8. For example, COLRPayAmt is 7 and
    ''' COLRBalAmt is 8, so the balance column sits directly after the pay-amount column.
    ''' </summary>
    Const COLRSel = 1
    Const COLRType = 2
    Const COLRBillNO = 3
    Const COLRRemarks = 4
    Const COLRAmount = 5
    Const COLRAlreadypaidAmt = 6
    Const COLRPayAmt = 7
    Const COLRBalAmt = 8
End Class
End Namespace
