' The form builds a GST return workbook in Excel for the company currently logged in. Loading
' copies that company's name and id into the read-only company box. The Excel button runs
' Export_To_Excel, which adds one worksheet per section and points the shared ws field at it
' before calling that section's routine. It then removes the workbook's default "Sheet" sheets and
' shows Excel. The integer constants are 1-based column positions, one group per sheet layout;
' Escape closes the form and closing goes through Esc_FormClosing.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports Newtonsoft.Json


Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Chckb2b As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ChckB2CL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabGSTR1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GridVoucherCLFC As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridVoucherDTL As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GridB2BSEZ As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GridCdnr As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents ButtonGSTR1Show As System.Windows.Forms.Button
    Friend WithEvents FileSelect As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AxfpSpread1 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread2 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread3 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread4 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread5 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridAxfpSpread4 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread6 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread7 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread8 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread9 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread10 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread11 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread12 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread13 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread14 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread15 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents BtnImport As System.Windows.Forms.Button
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxType As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelectFile As System.Windows.Forms.Button
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents ButtonDownload As System.Windows.Forms.Button
    Friend WithEvents BtnExcel As System.Windows.Forms.Button

    ''' <summary>
    ''' Shared by the section routines: Export_To_Excel reassigns it to each newly added sheet
    ''' immediately before calling that sheet's routine. A section routine called any other way
    ''' would see whichever sheet was set last, or Nothing before the first export.
    ''' </summary>
    Dim ws As Excel.Worksheet

    'Creation of Sale Data Sheet Column : SummaryofOutwardSupplies
    'Creation of B2B Data Sheet Column
    Private Const ColName As Integer = 1
    Private Const COLNOVoucher As Integer = 2

    ''' <summary>
    ''' Ten consecutive columns, 1 through 10, from the name column to the ITC column; keep them
    ''' contiguous if one is inserted.
    ''' </summary>
    Private Const ColVName As Integer = 1
    Private Const ColCount As Integer = 2
    Private Const ColTaxableAmt As Integer = 3
    Private Const ColIGST As Integer = 4
    Private Const ColCGST As Integer = 5
    Private Const ColSGST As Integer = 6
    Private Const ColCESS As Integer = 7
    Private Const ColOverallTax As Integer = 8
    Private Const ColInvoiceAmount As Integer = 9
    Private Const ColITC As Integer = 10
    ''' <summary>
    ''' Eleven HSN columns, 1 through 11; the tax columns IGST, CGST and SGST sit at 8, 9 and 10,
    ''' just before the excise amount.
    ''' </summary>
    Private Const COLHSNPHSNCode As Integer = 1
    Private Const COLHSNDescription As Integer = 2
    Private Const COLHSNUQC As Integer = 3
    Private Const COLHSNQty As Integer = 4
    Private Const COLHSNNetAmount As Integer = 5
    Private Const COLHSNGSTPer As Integer = 6
    Private Const COLHSNTaxableValue As Integer = 7
    Private Const COLHSNIGST As Integer = 8
    Private Const COLHSNCGST As Integer = 9
    Private Const COLHSNSGST As Integer = 10
    Private Const COLHSNExciseAmt As Integer = 11
    'Creation of HSN Summary Data Sheet Column
    Private Const COLHSNHylVoucherNo As Integer = 1
    Private Const COLHSNHylVoucherDate As Integer = 2
    Private Const COLHSNHylLedger As Integer = 3
    Private Const COLHSNHylGSTIN As Integer = 4
    Private Const COLHSNHylVoucherType As Integer = 5
    Private Const COLHSNHylUQC As Integer = 6
    Private Const COLHSNHyltotalQty As Integer = 7
    Private Const COLHSNHyltotalAmt As Integer = 8
    Private Const COLHSNHyltaxableAmt As Integer = 9
    Private Const COLHSNHylIGST As Integer = 10
    Private Const COLHSNHylCGST As Integer = 11
    Private Const COLHSNHylSGST As Integer = 12
    Private Const COLHSNHylExciseAmt As Integer = 13
    'Creation of Documents Data Sheet Column
    Private Const COLDocSmyNatureOfDocument As Integer = 1
    Private Const COLDocSmyFrom As Integer = 2
    Private Const COLDocSmyTo As Integer = 3
    Private Const COLDocSmyTotalNo As Integer = 4
    Private Const COLDocSmyCancelled As Integer = 5
    'creation of Nil rated Data Sheet column
    Private Const COLDescription As Integer = 1
    Private Const COLNilSplsGSTper As Integer = 2
    Private Const COLotherNil As Integer = 3
    Private Const COLNonGSTspls As Integer = 4

    'Creation of Purchase Data Sheet Column
    Private Const COLVoucherNo As Integer = 1
    Private Const COLVoucherDate As Integer = 2
    Private Const COLLedger As Integer = 3
    Private Const COLGSTIN As Integer = 4
    Private Const COLVoucherType As Integer = 5
    Private Const COLNetAmount As Integer = 6
    ''' <summary>
    ''' The b2b, b2cl, b2cs, cdnr and cdnur groups only number positions: eight, seven, seven, nine
    ''' and nine columns respectively.
    ''' </summary>
    Private Const Colb2b1 As Integer = 1
    Private Const Colb2b2 As Integer = 2
    Private Const Colb2b3 As Integer = 3
    Private Const Colb2b4 As Integer = 4
    Private Const Colb2b5 As Integer = 5
    Private Const Colb2b6 As Integer = 6
    Private Const Colb2b7 As Integer = 7
    Private Const Colb2b8 As Integer = 8

    Private Const Colb2cl1 As Integer = 1
    Private Const Colb2cl2 As Integer = 2
    Private Const Colb2cl3 As Integer = 3
    Private Const Colb2cl4 As Integer = 4
    Private Const Colb2cl5 As Integer = 5
    Private Const Colb2cl6 As Integer = 6
    Private Const Colb2cl7 As Integer = 7

    Private Const Colb2cs1 As Integer = 1
    Private Const Colb2cs2 As Integer = 2
    Private Const Colb2cs3 As Integer = 3
    Private Const Colb2cs4 As Integer = 4
    Private Const Colb2cs5 As Integer = 5
    Private Const Colb2cs6 As Integer = 6
    Private Const Colb2cs7 As Integer = 7

    Private Const ColCdnr1 As Integer = 1
    Private Const ColCdnr2 As Integer = 2
    Private Const ColCdnr3 As Integer = 3
    Private Const ColCdnr4 As Integer = 4
    Private Const ColCdnr5 As Integer = 5
    Private Const ColCdnr6 As Integer = 6
    Private Const ColCdnr7 As Integer = 7
    Private Const ColCdnr8 As Integer = 8
    Private Const ColCdnr9 As Integer = 9


    Private Const ColCdnur1 As Integer = 1
    Private Const ColCdnur2 As Integer = 2
    Private Const ColCdnur3 As Integer = 3
    Private Const ColCdnur4 As Integer = 4
    Private Const ColCdnur5 As Integer = 5
    Private Const ColCdnur6 As Integer = 6
    Private Const ColCdnur7 As Integer = 7
    Private Const ColCdnur8 As Integer = 8
    Private Const ColCdnur9 As Integer = 9

    ''' <summary>
    ''' Matches the HSN voucher group but inserts the GST rate at 8, so every later column is one
    ''' higher (for example IGST is 11 here against 10 there).
    ''' </summary>
    Private Const COLInvDtlVoucherNo As Integer = 1
    Private Const COLInvDtlVoucherDate As Integer = 2
    Private Const COLInvDtlLedger As Integer = 3
    Private Const COLInvDtlGSTIN As Integer = 4
    Private Const COLInvDtlVoucherType As Integer = 5
    Private Const COLInvDtlUQC As Integer = 6
    Private Const COLInvDtltotalQty As Integer = 7
    Private Const COLInvDtlGSTPer As Integer = 8
    Private Const COLInvDtltotalAmt As Integer = 9
    Private Const COLInvDtltaxableAmt As Integer = 10
    Private Const COLInvDtlIGST As Integer = 11
    Private Const COLInvDtlCGST As Integer = 12
    Private Const COLInvDtlSGST As Integer = 13
    Private Const COLInvDtlExciseAmt As Integer = 14
    Dim Host As String

    ''' <summary>
    ''' InitializeComponent creates the controls declared above, so it must run before any handler
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base Dispose runs even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' The export is for the company logged in to (TextBoxCompany is read-only).
    Private Sub FrmExcelExportGSTR2B_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Trim removes padding from the stored company name. Tag keeps the company id alongside
        ' the displayed text.
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = gblCompId
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.Click
        ' Takes no arguments; the export reads everything it needs from the form and the shared
        ' state.
        Export_To_Excel()
    End Sub

    Private Sub FrmExcelExportGSTR2B_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which in turn raises the FormClosing handler below.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmExcelExportGSTR2B_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is handed to Esc_FormClosing along with the event args, the form and its
        ' caption.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Writes the B2B, B2CL, B2CS, CDNR, CDNUR, HSN and exempted sections each on its own sheet of
    ''' a new workbook (through ws), drops the workbook's blank "Sheet" sheets and leaves Excel open on it.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            ' A new, separate Excel instance; it stays hidden until Visible is set after every
            ' sheet is written.
            Dim excelApplication As New Excel.Application()
            ' Passing Missing.Value creates a workbook with Excel's default blank sheets; these
            ' are removed after the sections are added.
            Dim excelWorkBook As Excel.Workbook = excelApplication.Workbooks.Add(System.Reflection.Missing.Value)
            ' Array positions must match the Case indices below, because i picks both the sheet
            ' name and the routine. Adding a section therefore needs an entry here and a matching
            ' Case.
            Dim Sections As String() = {"b2b,sez,de", "b2cl", "b2cs", "cdnr", "cdnur", "hsn", "Exempted"}
            For i As Integer = 0 To Sections.Length - 1
                ' Adding after the current last sheet keeps the sections in array order behind the
                ' defaults. For example, with one default sheet, b2b lands at position 2 and
                ' Exempted at 8.
                ws = CType(excelWorkBook.Sheets.Add(After:=excelWorkBook.Sheets(excelWorkBook.Sheets.Count)), Excel.Worksheet)
                ws.Name = Sections(i)
                ' Each routine runs while ws refers to the sheet just named.
                Select Case i
                    Case 0 : Exportb2b()
                    Case 1 : Exportb2cl()
                    Case 2 : Exportb2cs()
                    Case 3 : Exportcdnr()
                    Case 4 : ExportCDNUR()
                    Case 5 : ExporttoHSN()
                    Case 6 : ExportToexamp()
                End Select
            Next
            ' The loop counts down because each Delete shifts the later sheets' indices down by
            ' one; a forward loop would skip the sheet right after a deleted one. With Sheet1 at 1
            ' and sections at 2–8, the loop checks 8 down to 1 and deletes only index 1. Any sheet
            ' whose name begins with "Sheet" matches, and none of the seven section names do.
            For count1 As Integer = excelWorkBook.Sheets.Count To 1 Step -1
                If excelWorkBook.Sheets(count1).Name Like "Sheet*" Then excelWorkBook.Sheets(count1).Delete()
            Next
            ' The workbook is shown only once it is complete. The Application object is neither
            ' quit nor released here, so Excel stays open for the user.
            excelApplication.Visible = True
        Catch ex As Exception
            ' An error from Excel or from any section routine stops the export at that step and
            ' shows its message, so later sections, the sheet cleanup and the Visible step do not
            ' run.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
