' Declares the controls, grid column indices and working state of a Windows Forms report window,
' and the constructor and Dispose override that manage its lifetime. The constructor calls
' InitializeComponent first, so the WithEvents control fields are expected to be assigned there
' before any other code uses them. The column constants give fixed grid positions, so code that
' reads or writes grid cells by these names depends on the grid layout matching them. Dispose
' releases the components container and then always hands off to the base Form.
Option Explicit On
Imports AxFPSpreadADO
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports ELMEVEX.ClsSalesDBHelper

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SalesEwayGenerateoldReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a control to one attaches the
    ''' handlers that name it in a Handles clause, and reassigning it detaches them from the old
    ''' control.
    ''' </summary>
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents AxfpSpread2 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread1 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TextBoxCustomerPORef As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxCategory As System.Windows.Forms.TextBox
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents TextBoxItem As System.Windows.Forms.TextBox
    Friend WithEvents LabelItem As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnExportExcel As System.Windows.Forms.Button
    Friend WithEvents PnlItemDetail As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents AxfpSpread3 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelInvoiceStatus As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbInvoiceStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CMBDCStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AxfpSpread5 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents TxtDCCutPO As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtInvCutPO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckEwb As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ChkboxEinvoice As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents chkboxselectall As System.Windows.Forms.CheckBox
    Friend WithEvents Chkboxdate As System.Windows.Forms.CheckBox
    Friend WithEvents TextboxBillNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelBillNo As System.Windows.Forms.Label
    Friend WithEvents CheckIrn As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonInvoiceCancel As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInvoiceType As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBoxCancel As CheckBox
    Friend WithEvents ButtonEwayPrint As Button
    Friend WithEvents cmbEwaybilltype As ComboBox

    ''' <summary>
    ''' Public and not initialised here, so it stays Nothing until some code assigns it; callers
    ''' must not assume it holds a parameter.
    ''' </summary>
    Public DbParameter As SqlParameter
    Dim StrCond As String

    Dim companyAddress As String
    ''' <summary>
    ''' Both are Decimal rather than Double, so sums of these values keep exact decimal digits. Each
    ''' starts at 0 until assigned.
    ''' </summary>
    Dim TAX1 As Decimal, TAX2 As Decimal
    Dim DCType As String
    Dim WithODC As String
    Public ordercode As String
    ''' <summary>
    ''' One-based column indices for a grid with seventeen columns, running without gaps from
    ''' ColType (1) to ColCancelBy (17). COLSEL is 13, so it sits between the net amount column (12)
    ''' and ColEinv (14). Inserting a column means shifting every later constant by one.
    ''' </summary>
    Const ColType As Integer = 1
    Const COLSONO As Integer = 2
    Const COLSODATE As Integer = 3
    Const COLCustomer As Integer = 4
    Const COLCustomerPORef As Integer = 5
    Const COLCustomerPODate As Integer = 6
    Const COLTotalAmt As Integer = 7
    Const COLDisc As Integer = 8
    Const COLCGST As Integer = 9
    Const COLSGST As Integer = 10
    Const COLIGST As Integer = 11
    Const COLNET As Integer = 12
    Const COLSEL As Integer = 13
    Const ColEinv As Integer = 14
    Const ColEwayNo As Integer = 15
    Const ColCancelDate As Integer = 16
    Const ColCancelBy As Integer = 17
    ''' <summary>
    ''' This second set starts again at 1 and describes a different four-column layout. Its values
    ''' overlap the first set, for example COLDCNO and ColType are both 1, so pairing a constant
    ''' with the wrong grid silently reads the wrong column.
    ''' </summary>
    Const COLDCNO As Integer = 1
    Const COLDCDATE As Integer = 2
    Const COLDCCUSTOMER As Integer = 3
    Const COLDCVALUE As Integer = 4

    Private Etype As String

    ''' <summary>
    ''' Public and starts at 0, so other code can read or set it directly.
    ''' </summary>
    Public BillNotag As Integer = 0
    ''' <summary>
    ''' Long defaults to 0 until assigned.
    ''' </summary>
    Private Salesbillidnew As Long

    ''' <summary>
    ''' InitializeComponent must run before anything touches the control fields, or they would still
    ''' be Nothing.
    ''' </summary>
    Sub New()
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form cleanup still runs even if releasing the
        ' components container throws.
        Try
            ' The container is released only on an explicit dispose (disposing True) and only when
            ' it exists. This skips it on the finalizer path and avoids a null reference when it
            ' was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
