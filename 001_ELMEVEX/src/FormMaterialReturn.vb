' Holds the designer-side declarations of a Windows Forms form for material returns: the control
' fields, class-level setting and counter variables, and integer constants that give column
' positions in five grids. Each control field is declared WithEvents, so any method in the class
' with a Handles clause naming it receives that control's events. The column constants come in
' separate regions, one per grid, and each region numbers its columns from 1 on its own. Code that
' reads or writes grid cells by position depends on these constants matching the real column
' layout.
Imports VB = Microsoft.VisualBasic
Imports DALVOTOAPI
Imports System

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMaterialReturn
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents ties handlers to whatever instance the field currently holds, so assigning a new
    ''' control to one of these fields moves every Handles-based handler from the old control to the
    ''' new one.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolBar raises ButtonClick once for the whole bar, so a handler tells the buttons apart
    ''' through the clicked button reference in the event arguments, not through separate per-button
    ''' events.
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
    Friend WithEvents LabelPurNo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerPurDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFooter As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    ''' <summary>
    ''' Declared apart from ToolBarButton1 to ToolBarButton9, but it is the same type and reaches
    ''' handlers the same way as those buttons.
    ''' </summary>
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents LabelPaymentCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so a Tick handler can update
    ''' labels such as LabelCaption without marshalling.
    ''' </summary>
    Friend WithEvents TimerCaption As System.Windows.Forms.Timer
    Friend WithEvents LabelCaptionCover As System.Windows.Forms.Label
    Friend WithEvents LabelStockQty As System.Windows.Forms.Label
    Friend WithEvents TextBoxMRNo As System.Windows.Forms.TextBox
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
    Friend WithEvents LblWarehouse As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents LabelMinus As System.Windows.Forms.Label
    Friend WithEvents LabelPlus1 As System.Windows.Forms.Label
    Friend WithEvents LabelTotalAmount As System.Windows.Forms.Label
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents LabelVATAmount As System.Windows.Forms.Label
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents lblAED As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons that share the same parent container are checked one at a time, so setting one
    ''' of these two clears the other only if they have the same parent.
    ''' </summary>
    Friend WithEvents RbtLocal As System.Windows.Forms.RadioButton
    Friend WithEvents RbtImport As System.Windows.Forms.RadioButton
    Friend WithEvents BtnForward As System.Windows.Forms.Button
    Friend WithEvents BtnBackward As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtRegType As System.Windows.Forms.TextBox
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbRoundOff As System.Windows.Forms.ComboBox
    Friend WithEvents txtRoundOff As System.Windows.Forms.TextBox
    Friend WithEvents lblRoundoff As System.Windows.Forms.Label
    Friend WithEvents CheckBoxRoundoff As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TabControlDN has three pages, so a page index runs from 0 to 2.
    ''' </summary>
    Friend WithEvents TabControlDN As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBoxBillType As System.Windows.Forms.ComboBox
    Friend WithEvents LblBalAmount As System.Windows.Forms.Label
    Friend WithEvents LblRefTotal As System.Windows.Forms.Label
    Friend WithEvents ChckboxIgstapplicable As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PanelOnaccount As System.Windows.Forms.Panel
    Friend WithEvents LabelOnAccountValue As System.Windows.Forms.Label
    Friend WithEvents LabelOnaccount As System.Windows.Forms.Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtDebitDisc As TextBox
    Friend WithEvents lblDebitDisc As Label

    ''' <summary>
    ''' Class-level Dim makes these variables Private. String fields start as Nothing and Integer
    ''' fields start as 0 until a method assigns them.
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
    Dim Stock_Applicable As String
    Dim SerailId As String
    ''' <summary>
    ''' StateDS starts as Nothing, so it must be given a DataSet before any access to its tables.
    ''' </summary>
    Dim StateDS As DataSet
    Dim AutoRoundOff_Reqd As String
    Dim UpdatedInTally As String
    Dim DN_Load_Previous_year As String
    Dim DN_No_Manual_Required As String
    Dim VatLedAuto As String

#Region "Common Variable Used"
#End Region
#Region "Grid Sales Column"
    ''' <summary>
    ''' The sales grid uses positions 1 to 34 with no gaps, and none of these constants names
    ''' position 0. Adding a column in the middle means shifting every later constant by one. For
    ''' example, putting a column after COLProduct (4) moves COLHSNCode from 5 to 6 and ColAmt from
    ''' 33 to 34.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLCategory As Integer = 2
    Private Const COLItemCode As Integer = 3
    Private Const COLProduct As Integer = 4
    Private Const COLHSNCode As Integer = 5
    ''' <summary>
    ''' Units, quantities and rates follow a repeated pattern: an Act_ column, then a primary
    ''' column, then a Sec column. Examples are Act_Unit 6, Unit 7, SecUnit 8 and Act_Ret_Qty 14,
    ''' Return 15, SecReturn 16.
    ''' </summary>
    Private Const COLAct_Unit As Integer = 6
    Private Const COLUnit As Integer = 7
    Private Const COLSecUnit As Integer = 8
    Private Const COLOrderedQty As Integer = 9
    Private Const COLSecOrderedQty As Integer = 10
    Private Const ColAct_Rec_Qty As Integer = 11
    Private Const ColReceived As Integer = 12
    Private Const ColSecReceived As Integer = 13
    Private Const ColAct_Ret_Qty As Integer = 14
    Private Const ColReturn As Integer = 15
    Private Const ColSecReturn As Integer = 16
    ''' <summary>
    ''' The rate group breaks the pattern: ColAct_Rate 17 and ColReturnRate 18 come before
    ''' ColPriRate 19 and ColSecRate 20.
    ''' </summary>
    Private Const ColAct_Rate As Integer = 17
    Private Const ColReturnRate As Integer = 18
    Private Const ColPriRate As Integer = 19
    Private Const ColSecRate As Integer = 20
    Private Const ColRateInAED As Integer = 21
    Private Const ColDiscPer As Integer = 22
    Private Const ColDisAmt As Integer = 23
    ''' <summary>
    ''' ColExciseLedger (24) and ColExcisePer (26) are split by ColGSTPer (25). The CGST, SGST and
    ''' IGST ledger and percent columns sit in adjacent pairs (27/28, 29/30, 31/32).
    ''' </summary>
    Private Const ColExciseLedger As Integer = 24
    Private Const ColGSTPer As Integer = 25
    Private Const ColExcisePer As Integer = 26
    Private Const ColCGSTLedger As Integer = 27
    Private Const ColCGSTPer As Integer = 28
    Private Const ColSGSTLedger As Integer = 29
    Private Const ColSGSTPer As Integer = 30
    Private Const ColIGSTLedger As Integer = 31
    Private Const ColIGSTPer As Integer = 32
    Private Const ColAmt As Integer = 33
    Private Const COLSerial As Integer = 34
#End Region
#Region "Grid Serial Column"
    ''' <summary>
    ''' The serial grid restarts at 1, so COLSel_serial and the sales grid's COLSel are both 1.
    ''' Using a constant from the wrong region gives no compile error and quietly addresses a
    ''' different column.
    ''' </summary>
    Private Const COLSel_serial As Integer = 1
    Private Const COLSerial_issuetodep As Integer = 2
    Private Const COLSerial_Date As Integer = 3
    Private Const COLExpiry_Date As Integer = 4
#End Region
#Region "Grid Godown Column"
    ''' <summary>
    ''' The godown grid has three columns: one warehouse column and then primary and secondary stock
    ''' at 2 and 3, matching the primary/Sec split used in the sales grid.
    ''' </summary>
    Private Const COLWareHouse As Integer = 1
    Private Const COLPriStock As Integer = 2
    Private Const COLSecStock As Integer = 3
#End Region
#Region "Grid Other Column"
    ''' <summary>
    ''' The other-charges grid puts its selection column at 1, like the sales, serial and reference
    ''' grids. COLOTaxledger at 4 is the last column.
    ''' </summary>
    Private Const COLOSel As Integer = 1
    Private Const COLLedger As Integer = 2
    Private Const COLOAmount As Integer = 3
    Private Const COLOTaxledger As Integer = 4
#End Region
#Region "Grid Reference Column"
    ''' <summary>
    ''' The reference grid uses positions 1 to 8. The four amount columns are adjacent, from
    ''' COLRAmount 5 through COLRBalAmt 8, so a new amount column placed among them shifts every
    ''' constant after it.
    ''' </summary>
    Private Const COLRSel As Integer = 1
    Private Const COLRType As Integer = 2
    Private Const COLRBillNO As Integer = 3
    Private Const COLRRemarks As Integer = 4
    Private Const COLRAmount As Integer = 5
    Private Const COLRAlreadypaidAmt As Integer = 6
    Private Const COLRPayAmt As Integer = 7
    Private Const COLRBalAmt As Integer = 8
#End Region
#Region "Gst Variable"
#End Region

End Class
End Namespace
