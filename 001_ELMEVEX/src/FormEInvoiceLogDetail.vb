' Lists the logged e-invoice and e-way requests of the logged-in company in a spreadsheet grid and
' lets the user filter them by request date range, voucher type and voucher number. Load sets up
' thirteen grid columns and their captions, and the Col constants tie those columns to the SELECT
' order of the report query. Show Report builds a parameterised SQL query and sends it to the
' WovenServ web service. It turns the returned XML into a DataSet and copies each field into the
' grid cell by cell. Cancel resets the filters and empties the grid, and Escape or Exit closes the
' form.
Imports BL
Imports System.IO.StreamReader
Imports Microsoft.Office.Interop
Imports Newtonsoft.Json

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEInvoiceLogDetail
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning these WithEvents fields in InitializeComponent is what attaches any Handles-clause
    ''' event handlers. Replacing a control later moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxDateSelection As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Labeldelaydays As System.Windows.Forms.Label
    Friend WithEvents TextBoxdelaydays As System.Windows.Forms.TextBox
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCustError As System.Windows.Forms.Label
    Friend WithEvents PnlSD As System.Windows.Forms.Panel
    Friend WithEvents RbtDetail As System.Windows.Forms.RadioButton
    Friend WithEvents RbtSummary As System.Windows.Forms.RadioButton
    Friend WithEvents ChkWithProfit As System.Windows.Forms.CheckBox
    Friend WithEvents txtsalesman As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxalt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBal As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxtotal As System.Windows.Forms.TextBox
    Friend WithEvents lblBranchName As System.Windows.Forms.Label
    Friend WithEvents txtBranchName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxbranch As System.Windows.Forms.TextBox
    Friend WithEvents chkOnAccChecked As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxbillwise As System.Windows.Forms.CheckBox
    Friend WithEvents Cmbpaymentmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents LabelBillNo As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    Dim OutsatandingOldFormat As String
    ''' <summary>
    ''' Grid column indexes for the log fields start at 1. No constant names column 0, so adding or
    ''' reordering grid columns means shifting every index below.
    ''' </summary>
    Private Const ColReqId As Integer = 1
    Private Const ColVoucherNo As Integer = 2
    Private Const ColVoucherDate As Integer = 3
    Private Const ColVouchertype As Integer = 4
    Private Const ColRequestDate As Integer = 5
    Private Const ColRequestUrl As Integer = 6
    Private Const ColJsonReq As Integer = 7
    Private Const ColJsonRes As Integer = 8
    Private Const COLEType As Integer = 9
    Private Const ColErrorMessage As Integer = 10
    Private Const ColSuccessMessage As Integer = 11
    Private Const Colstatus_code As Integer = 12
    ''' <summary>
    ''' The last column also serves as the column count. Load and Show Report both loop 1 To
    ''' ColRequestBy, and the SELECT list must return exactly this many fields in this order.
    ''' </summary>
    Private Const ColRequestBy As Integer = 13
    Dim NegativeDelaydaysreq As String

    ''' <summary>
    ''' InitializeComponent must run first. Every control field below stays Nothing until it assigns
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FormEInvoiceLogDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With GridDetails
            ' MaxCols limits the grid to the thirteen log columns, and MaxRows 0 leaves only the
            ' header row until a report is loaded.
            .MaxCols = ColRequestBy
            .MaxRows = 0
            Dim Caps() As String = {"Req Id", "Voucher No", "Voucher Date", "Voucher Type", "Request Date", "Request Url", "Json Request", "Json Response", "E Type", "Error Message", "Success Message", "Status Code", "Request By"}
            For i As Integer = 1 To ColRequestBy
                ' Row 0 is the header row. Caps is zero-based while the columns start at 1, hence
                ' i - 1, so Caps must hold ColRequestBy entries or this indexes past its end.
                .SetText(i, 0, Caps(i - 1))
            Next
        End With
        ' Index 0 means no type filter, because Show Report appends the TR_Type condition only for
        ' an index above 0. Setting it requires the combo to hold at least one item.
        Cmbpaymentmode.SelectedIndex = 0
        ' Both pickers start on gDate, so the first report covers that single day.
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
    End Sub

    Private Sub FormEInvoiceLogDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormEInvoiceLogDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Without KeyPreview on the form, this fires only when no child control takes the key.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>As the sibling report screens: the login company's address, until a report reads the company header.</summary>
    Private Sub FormEInvoiceLogDetail_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated runs each time the form regains focus, so the address is rebuilt from whatever
        ' gblCompDet holds at that moment.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    ''' <summary>A minimized window takes the tool-window border; restored, the sizable one.</summary>
    Private Sub FormEInvoiceLogDetail_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Only the type, the voucher number and the grid rows are reset. The two date pickers keep
        ' their values.
        Cmbpaymentmode.SelectedIndex = 0
        TextboxBillNo.Text = ""
        GridDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' Load: the portal requests of the company logged between the dates, of the voucher type picked (SALES INV,
    ''' DELIVERY CHALLAN DC, CREDIT NOTE CRN) and the voucher number typed, each with its voucher, request, answer and user.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Each voucher join is gated on its own TR_Type value, so for a log row only the matching
        ' header table can supply data. COALESCE then takes that one voucher number and date.
        ' ISNULL turns unmatched or NULL fields into empty strings, and style 103 formats dates as
        ' dd/mm/yyyy text.
        Dim Sql As String = "select L.LogId, isnull(cast(coalesce(SB.Sales_Bill_No, CN.Return_no, DC.Delivery_Chellan_No) as varchar(30)),'') as VoucherNo," & _
            " isnull(convert(varchar(10),coalesce(SB.Sales_Bill_Date, CN.Return_date, DC.Delivery_Chellan_Date),103),'') as VoucherDate, isnull(L.TR_Type,'') as VoucherType," & _
            " convert(varchar(10),L.RequestDate,103) as RequestDate, isnull(L.RequestUrl,'') as RequestUrl, isnull(L.JsonReq,'') as JsonReq, isnull(L.JsonRes,'') as JsonRes, isnull(L.Etype,'') as Etype," & _
            " isnull(L.ErrorMessage,'') as ErrorMessage, isnull(L.SuccessMessage,'') as SuccessMessage, isnull(L.status_code,'') as status_code, isnull(U.User_Name,'') as RequestBy" & _
            " from tbl_Log_EInv_Eway as L left outer join ELMEVEX_User_Mst as U on U.User_Id = L.RequestBy" & _
            " left outer join ELMEVEX_Sales_Bill_Header as SB on L.TR_Type = 'INV' and SB.Sales_Bill_Id = L.Trans_Id" & _
            " left outer join tbl_Item_return_customer_header as CN on L.TR_Type = 'CRN' and CN.Return_id = L.Trans_Id" & _
            " left outer join ELMEVEX_Delivery_Chellan_Header as DC on L.TR_Type = 'DC' and DC.Delivery_Chellan_Id = L.Trans_Id" & _
            " where L.Company_Id = @Company_Id and L.RequestDate >= @FromDate and L.RequestDate < @ToDate"
        ' The array positions follow the combo item order: 1 is INV, 2 is DC and 3 is CRN. The
        ' blank entry at 0 is never used as a filter.
        Dim Types() As String = {"", "INV", "DC", "CRN"}
        ' Optional conditions are appended before the ORDER BY, so the rows always come back in
        ' log-id order.
        If Cmbpaymentmode.SelectedIndex > 0 Then Sql &= " and L.TR_Type = @TR_Type"
        ' The typed number is compared against the same cast expression that is selected, so the
        ' match is made on the displayed text after trimming.
        If Trim(TextboxBillNo.Text) <> "" Then Sql &= " and cast(coalesce(SB.Sales_Bill_No, CN.Return_no, DC.Delivery_Chellan_No) as varchar(30)) = @VoucherNo"
        Sql &= " order by L.LogId"
        ' All five parameters are built every time, but @TR_Type and @VoucherNo appear in the SQL
        ' only when their conditions were appended. Math.Max keeps an index of -1, meaning no
        ' selection, from reaching Types(-1).
        Dim Params() As WovenServ.SqlParameter = {New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(DateTimePickerFromDate.Value)},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(DateTimePickerToDate.Value.AddDays(1))},
            New WovenServ.SqlParameter With {.ParameterName = "@TR_Type", .DbType = WovenServ.DbType.String, .Value = Types(Math.Max(0, Cmbpaymentmode.SelectedIndex))},
            New WovenServ.SqlParameter With {.ParameterName = "@VoucherNo", .DbType = WovenServ.DbType.String, .Value = Trim(TextboxBillNo.Text)}}
        Try
            ' The service answers with XML that GetDataSet converts. A table named Error carries a
            ' failure message, which the next line raises so the Catch below reports it.
            Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromQuery(Sql, Params).OuterXml, "")
            If Ds.Tables.Contains("Error") Then Throw New Exception(Ds.Tables("Error").Rows(0)("Message").ToString)
            ' The grid is cleared before the empty check, so a search with no results does not
            ' leave the previous results on screen.
            GridDetails.MaxRows = 0
            If Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("No Record Found", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Setting MaxRows first sizes the grid, so every SetText below writes to an existing
            ' row.
            GridDetails.MaxRows = Ds.Tables(0).Rows.Count
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                For c As Integer = ColReqId To ColRequestBy
                    ' Grid column c takes field c - 1 of the row, so LogId at field 0 lands in
                    ' ColReqId, column 1. Data row i goes to grid row i + 1 because row 0 holds
                    ' the captions.
                    GridDetails.SetText(c, i + 1, Ds.Tables(0).Rows(i)(c - 1).ToString)
                Next
            Next
        Catch ex As Exception
            ' Service errors, conversion errors and grid errors all end here as a warning. If the
            ' failure happens midway, the grid keeps the rows already written.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws, so
        ' the form's own handle and controls are always released.
        Try
            ' Components are disposed only when disposing is True. On the finalizer path (False),
            ' the managed objects they hold may already be finalized and must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
