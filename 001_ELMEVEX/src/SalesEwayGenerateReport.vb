' Lists sales bills, credit notes or debit notes for e-invoice work, with the form's Tag choosing
' the kind. On load the form sets captions for that kind and shapes an 18-column grid whose Select
' column holds checkboxes. The Load button builds a parameterized query for the kind, adds the
' ticked filters and runs it through WovenServ; GetDataSet turns the XML result into a DataSet.
' The grid is then filled, and each row keeps its document id in column 1's cell tag. Cancel and
' the end of loading both call Init.
Option Strict Off
Imports System.Data.SqlClient
Imports BL
Imports DL
Imports System.Drawing.Printing

Namespace ELMEVEX
Partial Public Class SalesEwayGenerateReport
    Public DbParameter As SqlParameter
    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1, TAX2 As Decimal
    Dim DCType As String
    Dim WithODC As String
    Public ordercode As String
    Dim Salesbillidnew As Long
    Public BillNotag As Integer = 0
    ''' <summary>
    ''' Invoice listing column indices, numbered 1 to 18 with no gaps; inserting a column means
    ''' renumbering every later constant.
    ''' </summary>
    Private Const COLSONO As Integer = 1
    Private Const COLSODATE As Integer = 2
    Private Const COLCustomer As Integer = 3
    Private Const COLCustomerPORef As Integer = 4
    Private Const COLCustomerPODate As Integer = 5
    Private Const COLTotalAmt As Integer = 6
    Private Const COLDisc As Integer = 7
    Private Const COLCGST As Integer = 8
    Private Const COLSGST As Integer = 9
    Private Const COLIGST As Integer = 10
    Private Const COLCESS As Integer = 11
    Private Const COLNET As Integer = 12
    Private Const COLSEL As Integer = 13
    Private Const ColEinv As Integer = 14
    Private Const ColEwayNo As Integer = 15
    Private Const ColCancelledDate As Integer = 16
    Private Const ColCancelledTime As Integer = 17
    Private Const ColCancelledBy As Integer = 18

    ''' <summary>
    ''' This set restarts at 1, so COLDCNO equals COLSONO; using a constant from the wrong set
    ''' addresses an unrelated column.
    ''' </summary>
    Private Const COLDCNO As Integer = 1
    Private Const COLDCDATE As Integer = 2
    Private Const COLDCCUSTOMER As Integer = 3
    Private Const COLDCVALUE As Integer = 4
    Dim Etype As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The portal environment (the Etype parameter) picks the TblApiConfig rows; the caption and the bills grid follow
    ''' the Tag (EInvoiceBill sales bills, ECreditNote credit notes, EDebitNote debit notes).
    ''' </summary>
    Private Sub SalesEwayGenerateReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' UCase stores the parameter in upper case, whatever case it holds, and it is read once
        ' per load.
        Etype = UCase(gblParameterValue("Etype", gblCompDet.CompanyId, gblBranchId))
        ' Any other Tag, EInvoiceBill included, keeps the captions set in the designer.
        If Me.Tag = "ECreditNote" Then
            LabelCaption.Text = "E-Credit Note Generate" : LabelBillNo.Text = "Credit Note No" : Chkboxdate.Text = "Credit Note Date Between"
        ElseIf Me.Tag = "EDebitNote" Then
            LabelCaption.Text = "E-Debit Note Generate" : LabelBillNo.Text = "Debit Note No" : Chkboxdate.Text = "Debit Note Date Between"
        End If
        With AxfpSpread4
            ' MaxCols equals the last column constant, so every constant addresses a grid column
            ' directly; MaxRows 0 empties the grid.
            .MaxCols = ColCancelledBy
            .MaxRows = 0
            ' The captions are indexed from 0, so column i takes Caps(i - 1); the array needs
            ' exactly 18 entries. Columns 16-18 show generation details instead when E-Invoice is
            ' ticked.
            Dim Caps() As String = {"No", "Date", "Customer", "Customer PO Ref", "PO Date", "Total", "Discount", "CGST", "SGST", "IGST", "CESS", "Net Amount", "Select", "IRN", "E-Way Bill No", "Cancelled Date", "Cancelled Time", "Cancelled By"}
            For i As Integer = 1 To ColCancelledBy
                .SetText(i, 0, Caps(i - 1))
            Next
            ' Row -1 applies the checkbox type and unlocking to the whole Select column, so it
            ' stays the only column the user edits.
            .Col = COLSEL : .Row = -1 : .CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox : .Lock = False
        End With
        ' The date filter starts ticked, so the first Load is limited to the picked date range.
        Chkboxdate.Checked = True
        Init()
    End Sub

    Private Sub SalesEwayGenerateReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub SalesEwayGenerateReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Close raises FormClosing, so Escape goes through the same closing handler as any other
        ' close.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel only resets the form through Init; it does not close it.
        Init()
    End Sub

    ''' <summary>
    ''' Load: lists the documents of the Tag's kind for the filters (customer, dates when ticked, the picked number):
    ''' not yet e-invoiced; with E-Invoice ticked, those e-invoiced and not cancelled (columns 16-18 when and by whom);
    ''' with Cancelled ticked, those whose e-invoice was cancelled. Column 1 keeps the document's id in its tag.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Sql As String
        Dim Params As New List(Of WovenServ.SqlParameter)
        ' Every parameter is sent as a string, including the numeric ids from Val and the text
        ' dates from DtToYMD.
        Dim AddParam = Sub(Name As String, Value As Object)
                           Params.Add(New WovenServ.SqlParameter With {.ParameterName = Name, .DbType = WovenServ.DbType.String, .Value = Value})
                       End Sub
        If Me.Tag = "ECreditNote" Then
            ' Every branch selects Id first and then DocNo through Net_Amount in one fixed order.
            ' The fill loop copies fields 1-12 by position into COLSONO..COLNET, so reordering or
            ' adding a column before Net_Amount shifts the grid.
            Sql = "select R.Return_id as Id, R.Return_no as DocNo, convert(varchar(10),R.Return_date,103) as DocDate, CM.Customer_Name, isnull(SB.Order_Reference_No,'') as PORef, isnull(convert(varchar(10),SB.Order_Reference_Date,103),'') as PODate," & _
                  " R.Total_Amount, R.Discount_Amount, R.VAT_Amount, R.SGSTAmt, R.IGSTAmt, 0 as Cess, R.Net_Amount, isnull(E.Irn,'') as Irn, isnull(E.EwbNo,'') as EwbNo, E.CancelDate, E.CreatedDate, isnull(UC.User_Name,'') as CancelledBy, isnull(UG.User_Name,'') as GeneratedBy" & _
                  " from tbl_Item_return_customer_header as R left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = R.Customer_id left outer join ELMEVEX_Sales_Bill_Header as SB on SB.Sales_Bill_Id = R.Sales_id" & _
                  " left outer join TBL_SALES_E_Invoice_E_WAY as E on E.SalesBillId = R.Return_id and E.InvType = 'CRN' left outer join ELMEVEX_User_Mst as UC on UC.User_Id = E.CancelBy left outer join ELMEVEX_User_Mst as UG on UG.User_Id = E.CreatedBy" & _
                  " where R.company_id = @Company_Id and (R.Cancellation = 'N' or @Cancelled = 'Y')"
            ' The upper bound is exclusive and is the to-date plus one day, so the whole last day
            ' is included. For example, 01/04 to 30/04 becomes >= 01/04 and < 01/05.
            If Chkboxdate.Checked Then Sql &= " and R.Return_date >= @FromDate and R.Return_date < @ToDate"
            ' An empty or unset tag gives Val 0, so the filter is left out rather than matching id
            ' 0.
            If Val(TextBoxCompany.Tag) > 0 Then Sql &= " and R.Customer_id = @Customer_Id"
            If Val(TextboxBillNo.Tag) > 0 Then Sql &= " and R.Return_id = @Id"
            Sql &= " and isnull(R.CN_Einvoice_Staus,'N') = @Status"
        ElseIf Me.Tag = "EInvoiceBill" Then
            Sql = "select SB.Sales_Bill_Id as Id, SB.Sales_Bill_No as DocNo, convert(varchar(10),SB.Sales_Bill_Date,103) as DocDate, CM.Customer_Name, isnull(SB.Order_Reference_No,'') as PORef, isnull(convert(varchar(10),SB.Order_Reference_Date,103),'') as PODate," & _
                  " SB.Total_Amount, SB.Discount_Amount, SB.VAT_Amount, SB.SGSTAmt, SB.IGSTAmt, 0 as Cess, SB.Net_Amount, isnull(E.Irn,'') as Irn, isnull(E.EwbNo,'') as EwbNo, E.CancelDate, E.CreatedDate, isnull(UC.User_Name,'') as CancelledBy, isnull(UG.User_Name,'') as GeneratedBy" & _
                  " from ELMEVEX_Sales_Bill_Header as SB left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SB.Customer_Id" & _
                  " left outer join TBL_SALES_E_Invoice_E_WAY as E on E.SalesBillId = SB.Sales_Bill_Id and E.InvType = 'INV' left outer join ELMEVEX_User_Mst as UC on UC.User_Id = E.CancelBy left outer join ELMEVEX_User_Mst as UG on UG.User_Id = E.CreatedBy" & _
                  " where SB.Company_Id = @Company_Id and (SB.Cancellation = 'N' or @Cancelled = 'Y')"
            If Chkboxdate.Checked Then Sql &= " and SB.Sales_Bill_Date >= @FromDate and SB.Sales_Bill_Date < @ToDate"
            If Val(TextBoxCompany.Tag) > 0 Then Sql &= " and SB.Customer_Id = @Customer_Id"
            If Val(TextboxBillNo.Tag) > 0 Then Sql &= " and SB.Sales_Bill_Id = @Id"
            Sql &= " and isnull(SB.E_InvoiceStatus,'N') = @Status"
        ElseIf Me.Tag = "EDebitNote" Then
            ' Debit notes carry no tax split. Total and net both come from the summed detail
            ' amounts, the tax columns are zero, and the customer is matched through Supplier_Id.
            Sql = "select DN.Debit_Note_Id as Id, DN.Debit_Note_No as DocNo, convert(varchar(10),DN.Debit_Note_Date,103) as DocDate, CM.Customer_Name, '' as PORef, '' as PODate," & _
                  " A.Amt as Total_Amount, 0 as Discount_Amount, 0 as VAT_Amount, 0 as SGSTAmt, 0 as IGSTAmt, 0 as Cess, A.Amt as Net_Amount, isnull(E.Irn,'') as Irn, isnull(E.EwbNo,'') as EwbNo, E.CancelDate, E.CreatedDate, isnull(UC.User_Name,'') as CancelledBy, isnull(UG.User_Name,'') as GeneratedBy" & _
                  " from ELMEVEX_DEBIT_NOTE_HEADER as DN left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DN.Supplier_Id left outer join (select Debit_Note_Id, sum(Debit_Note_Amount) as Amt from ELMEVEX_DEBIT_NOTE_DETAIL group by Debit_Note_Id) as A on A.Debit_Note_Id = DN.Debit_Note_Id" & _
                  " left outer join TBL_SALES_E_Invoice_E_WAY as E on E.SalesBillId = DN.Debit_Note_Id and E.InvType = 'DBN' left outer join ELMEVEX_User_Mst as UC on UC.User_Id = E.CancelBy left outer join ELMEVEX_User_Mst as UG on UG.User_Id = E.CreatedBy" & _
                  " where DN.Company_Id = @Company_Id and (DN.Cancellation = 'N' or @Cancelled = 'Y')"
            If Chkboxdate.Checked Then Sql &= " and DN.Debit_Note_Date >= @FromDate and DN.Debit_Note_Date < @ToDate"
            If Val(TextBoxCompany.Tag) > 0 Then Sql &= " and DN.Supplier_Id = @Customer_Id"
            If Val(TextboxBillNo.Tag) > 0 Then Sql &= " and DN.Debit_Note_Id = @Id"
            Sql &= " and isnull(DN.DN_Einvoice_Staus,'N') = @Status"
        Else
            ' An unrecognised Tag clears the grid and runs no query.
            AxfpSpread4.MaxRows = 0
            Exit Sub
        End If
        ' This applies to every branch. E is left-joined, so documents with no e-invoice row count
        ' as not cancelled. Order by 2 sorts on DocNo.
        Sql &= " and isnull(E.CancelStatus,'N') = @Cancelled order by 2"
        AddParam("@Company_Id", Val(gblCompId))
        AddParam("@FromDate", DtToYMD(DateTimePickerFromDate.Value))
        AddParam("@ToDate", DtToYMD(DateTimePickerToDate.Value.AddDays(1)))
        AddParam("@Customer_Id", Val(TextBoxCompany.Tag))
        AddParam("@Id", Val(TextboxBillNo.Tag))
        ' With neither box ticked, Status N and Cancelled N list documents not yet e-invoiced.
        ' E-Invoice gives Y/N, Cancelled alone gives Y/Y, and both ticked behave like E-Invoice.
        AddParam("@Status", If(ChkboxEinvoice.Checked Or checkcancel.Checked, "Y", "N"))
        ' Y here also admits documents whose own Cancellation flag is set, through the
        ' Cancellation test in the where clause.
        AddParam("@Cancelled", If(checkcancel.Checked And Not ChkboxEinvoice.Checked, "Y", "N"))
        Try
            Dim ParamArr() As WovenServ.SqlParameter = Params.ToArray()
            Dim Dt As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromQuery(Sql, ParamArr).OuterXml, "")
            ' The service reports failures as an "Error" table. That becomes an exception, so the
            ' catch below shows the message.
            If Dt.Tables.Contains("Error") Then Throw New Exception(Dt.Tables("Error").Rows(0)("Message").ToString)
            ' The grid is cleared only after a query returns without an Error table, so a failed
            ' query leaves the previous listing in place.
            AxfpSpread4.MaxRows = 0
            If Dt.Tables.Count = 0 Then Exit Sub
            With AxfpSpread4
                .MaxRows = Dt.Tables(0).Rows.Count
                For i As Integer = 0 To Dt.Tables(0).Rows.Count - 1
                    Dim R As DataRow = Dt.Tables(0).Rows(i)
                    ' R(c) is read by ordinal, so field 0 (Id) is skipped and fields 1-12 land in
                    ' columns 1-12.
                    For c As Integer = COLSONO To COLNET
                        .SetText(c, i + 1, R(c).ToString)
                    Next
                    .SetText(ColEinv, i + 1, R("Irn").ToString)
                    .SetText(ColEwayNo, i + 1, R("EwbNo").ToString)
                    ' Setting Row and Col selects the cell whose CellTag keeps the document id,
                    ' since DocNo alone is not the key.
                    .Row = i + 1 : .Col = COLSONO : .CellTag = R("Id").ToString
                    ' Every row starts unselected.
                    .SetText(COLSEL, i + 1, "0")
                    ' E-Invoice ticked shows when and by whom the e-invoice was generated;
                    ' otherwise the cancel stamp is used. With neither box ticked the test below
                    ' blocks both.
                    Dim Stamp As String = If(ChkboxEinvoice.Checked, R("CreatedDate").ToString, R("CancelDate").ToString)
                    If Stamp <> "" And (ChkboxEinvoice.Checked Or checkcancel.Checked) Then
                        ' CDate parses the stamp's string form, and it is split into a dd/MM/yyyy
                        ' date and an HH:mm time.
                        .SetText(ColCancelledDate, i + 1, Format(CDate(Stamp), "dd/MM/yyyy"))
                        .SetText(ColCancelledTime, i + 1, Format(CDate(Stamp), "HH:mm"))
                        .SetText(ColCancelledBy, i + 1, If(ChkboxEinvoice.Checked, R("GeneratedBy"), R("CancelledBy")).ToString)
                    End If
                Next
            End With
        Catch ex As Exception
            ' Errors from the query, the service or date parsing end up here. Rows already written
            ' before the failure stay in the grid.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
End Namespace
