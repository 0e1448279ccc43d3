' Declares a customer master window: header, body and footer panels, a general toolbar, and the
' labels, text boxes, check boxes, combo boxes, group boxes, row add and delete buttons and close
' picture box of the record. It also declares a few private working fields and five integer column
' constants. Every control field is Friend WithEvents, so handlers in this class can attach with
' Handles clauses and any code in the same assembly can reach the controls. The imports bring in
' Crystal Reports, Office and Excel interop and OLE DB, which the declarations below do not use.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Excel
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormCustomerMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Control types are written fully qualified as System.Windows.Forms because
    ''' Microsoft.Office.Interop.Excel is imported and also defines Label, TextBox, CheckBox,
    ''' GroupBox and Button. A bare name such as Label would be ambiguous and would not compile.
    ''' Keep the full qualification when adding controls.
    ''' </summary>
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolBar raises one ButtonClick event for all of its buttons and passes the pressed one in
    ''' ToolBarButtonClickEventArgs.Button. The ToolBarButton1 to ToolBarButton10 fields are what a
    ''' handler compares that argument against to decide the action.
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
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelType As System.Windows.Forms.Label
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Friend WithEvents LabelZipcode As System.Windows.Forms.Label
    Friend WithEvents LabelTinno As System.Windows.Forms.Label
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Friend WithEvents LabelAddress1 As System.Windows.Forms.Label
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelFax As System.Windows.Forms.Label
    Friend WithEvents LabelAreaCode As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxexceedamount As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxCompany As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Chk0sales As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUUGrp As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GrpBank As System.Windows.Forms.GroupBox
    Friend WithEvents label15 As System.Windows.Forms.Label
    Friend WithEvents label14 As System.Windows.Forms.Label
    Friend WithEvents label13 As System.Windows.Forms.Label
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents label11 As System.Windows.Forms.Label
    Friend WithEvents btnSubclose As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CmbNatureofTrans As System.Windows.Forms.ComboBox

    Friend WithEvents GrpSalesAccTax As System.Windows.Forms.GroupBox
    Friend WithEvents ChkAprovalIndened As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbPoAprvalreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ChckboxIgstApplicable As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxCustomerHO As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCustomerHo_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxWportal As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCreditLmt As System.Windows.Forms.CheckBox
    Friend WithEvents LabelClosingBal As System.Windows.Forms.Label
    Friend WithEvents CmbClosingBalType As System.Windows.Forms.ComboBox

#Region "Variables"

#Region "Local Variable"
    ''' <summary>
    ''' These instance fields keep their values for the life of the form, so they carry state
    ''' between event handlers. They start as Nothing, 0 or 0.0 until code assigns them, and any
    ''' reader must allow for those defaults.
    ''' </summary>
    Private OpType As String
    Private Talt As Integer
    ''' <summary>
    ''' The state and country DataSets are fields rather than locals, so a loaded table outlives the
    ''' method that fills it. They are Nothing until assigned, so touching their Tables before then
    ''' raises a NullReferenceException.
    ''' </summary>
    Private StateDS As System.Data.DataSet
    Private CountryDS As System.Data.DataSet
    Private CRMReq As String
    Private TotalAmt As Double
#End Region

#Region "Constants"
    ''' <summary>
    ''' The five constants are consecutive integers from 1 to 5, so index 0 has no named constant.
    ''' Each value must stay distinct, or two names would address the same column. Being Const, the
    ''' values are compiled into every place that uses them.
    ''' </summary>
    Private Const ColSel As Integer = 1
    Private Const ColBillno As Integer = 2
    Private Const ColBillDate As Integer = 3
    Private Const ColAmount As Integer = 4
    Private Const ColType As Integer = 5
#End Region

#Region "Using Statement Variables"

#End Region

#End Region
End Class
End Namespace
