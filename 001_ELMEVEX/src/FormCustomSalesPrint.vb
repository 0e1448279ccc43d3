' Declares the controls of a Windows Forms dialog (panels, buttons, text boxes, date pickers,
' combo boxes, radio buttons, picture boxes and spread grid controls) as WithEvents fields, along
' with a block of per-form setting and state fields, fixed grid column numbers, the constructor
' and the Dispose override. Because the fields are WithEvents, any handler declared with a Handles
' clause on them is attached only when InitializeComponent assigns the control, so the constructor
' calls it before the form is used. Dispose releases the component container first and then always
' passes control to the base form.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Data.SqlTypes
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop ' Add .NET (Microsoft Excel 14.0 Object Library) reference under Project Menu
Imports ADODB
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CrystalDecisions.CrystalReports
Imports System.Security.Cryptography
Imports System.Net.Mail

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormCustomSalesPrint
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field detaches its handlers from the old control and attaches them to the
    ''' new one whenever it is reassigned, so a field left as Nothing has no handlers attached.
    ''' </summary>
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents AxfpSpread5 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread2 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread1 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonEmail As System.Windows.Forms.Button
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents ButtonExportPdf As System.Windows.Forms.Button
    Friend WithEvents ButtonBrowse As System.Windows.Forms.Button
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents panelMail As System.Windows.Forms.Panel
    Friend WithEvents txtAttach As System.Windows.Forms.TextBox
    Friend WithEvents BtnAttach As System.Windows.Forms.Button
    Friend WithEvents lblAttacheCancel As System.Windows.Forms.Label
    Friend WithEvents lblRefAttach As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAddSignature As System.Windows.Forms.CheckBox
    Friend WithEvents panelMessage As System.Windows.Forms.Panel
    Friend WithEvents pictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents label10 As System.Windows.Forms.Label
    Friend WithEvents label9 As System.Windows.Forms.Label
    Friend WithEvents label8 As System.Windows.Forms.Label
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents textBoxCC As System.Windows.Forms.TextBox
    Friend WithEvents label6 As System.Windows.Forms.Label
    Friend WithEvents labelError As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents button1 As System.Windows.Forms.Button
    Friend WithEvents buttonSend As System.Windows.Forms.Button
    Friend WithEvents radioButtonExcel As System.Windows.Forms.RadioButton
    Friend WithEvents pictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents radioButtonPdf As System.Windows.Forms.RadioButton
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents textBoxBody As System.Windows.Forms.TextBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents textBoxSubject As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents textBoxTo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents textBoxFrom As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents GrdDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CmbPrintFormat As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Public and starts as Nothing, because nothing in this declaration creates it, and code
    ''' outside the class can read or replace it.
    ''' </summary>
    Public DbParameter As SqlParameter
    ''' <summary>
    ''' Created by its field initializer, which VB runs after the base Form constructor and before
    ''' the body of New, so it already exists when InitializeComponent runs.
    ''' </summary>
    Dim Obj As New clsGblSearch '-------Global Object for BLC, allows most Methods to be Called------
    Public CompanyDetails As clsGblSearch.ELMEVEX_CompanyType
    ''' <summary>
    ''' These string, decimal and image fields hold per-instance state: the strings and images start
    ''' as Nothing and the decimals as zero until something assigns them.
    ''' </summary>
    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim DCType As String
    Dim WithODC As String
    Public ordercode As String
    Dim DueDate As String
    Dim BranchAddressRequiredforPrint As String
    Dim FormatPrint As String
    Dim TempImg As System.Drawing.Image
    Dim TempBankImg As System.Drawing.Image
    Dim TempBanImg As System.Drawing.Image
    Dim Invoice_Signature_Required As String
    Dim complogo As String
    Dim imageSeal As String
    Dim OtherDescRequiredForPrint As String
    Dim Contact_Not_Req_SI As String
    Dim Dateandtimereq_Print As String
    Dim AddressReq As String
    Private Prefix As String
    Dim BannerImg As String
    Dim ThreedigitsReqinSales As String
    Dim Rateformat As String
    Dim ReverseChargeApplicable As String
    Dim BankQrReq As String

    ''' <summary>
    ''' Starts at zero, while m_streams starts as Nothing and must be given a list before any
    ''' element is read or added.
    ''' </summary>
    Private m_currentPageIndex As Integer
    Private m_streams As IList(Of Stream)
    Public UserMailDetails As clsGblSearch.ELMEVEX_UserType
    ''' <summary>
    ''' Fixed column numbers run from 1 for the bill number to 5 for the selection column, so
    ''' inserting a column between them means shifting every later constant.
    ''' </summary>
    Const COLBillNo As Integer = 1
    Const COLBillDate As Integer = 2
    Const COLCustomer As Integer = 3
    Const COLNetAmount As Integer = 4
    Const ColSel As Integer = 5


    ''' <summary>
    ''' Every control field above stays Nothing until InitializeComponent runs, so it has to come
    ''' first in the constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form's Dispose run even if releasing the components throws,
        ' so the form's own cleanup is not skipped.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects may already be collected, so the container is released only on an explicit
            ' Dispose, and it is also Nothing when no components were added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
