' Shows a sales-invoice list in a spread grid for the current company and branch over a date
' window, and totals the invoice amounts. On load, LoadGridInit builds four parameters from
' FromDate, ToDate and the global company and branch ids, and calls the stored procedure through
' the web service. It turns the returned XML back into a DataSet and writes one grid row per
' record. Rows whose pay mode is not "Credit" are shaded. If no tables come back and the form is
' tagged "SalesInvoiceAlert", the form hides itself, and Escape in the grid closes it.
Namespace ELMEVEX
Public Class FormSalesInvoiceAlert
    ''' <summary>
    ''' One-based grid column indexes used with .Col; each column's value is written in the fill
    ''' loop by pairing .Row with one of these constants.
    ''' </summary>
    Private Const COLSalesInvoiceNo As Integer = 1
    Private Const COLInvoiceDate As Integer = 2
    Private Const COLCustomer As Integer = 3
    Private Const COLInvoiceAmount As Integer = 4
    Private Const COLReceivedAmount As Integer = 5
    Private Const COLCreditNoteAmount As Integer = 6
    Private Const COLBalanceAmount As Integer = 7
    Private Const COLPaymentmode As Integer = 8
    Private Const COLPaymentReference As Integer = 9
    Private Const COLInvoicecreatedby As Integer = 10
    ''' <summary>
    ''' Public so a caller can change the window before the form loads; LoadGridInit reads both
    ''' fields only when it runs. The default start is seven days before Today.
    ''' </summary>
    Public FromDate As Date = Today.AddDays(-7)
    ''' <summary>
    ''' Converted from gDate when the form is constructed, not when the grid is filled.
    ''' </summary>
    Public ToDate As Date = CDate(gDate)
    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Any exception while loading is swallowed, so the form still opens with whatever the grid
    ''' held.
    ''' </summary>
    Private Sub FormSalesInvoiceAlert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LoadGridInit()

        Catch ex As Exception

        End Try
    End Sub
    Sub LoadGridInit()
        Dim Str As String = ""
        Dim strparam As String
        Dim invoicetotal As Double = 0
        Try

            Dim xmldoc As New Xml.XmlDocument()
            Dim WovenService As New WovenServ.WovenService
            Dim dset As New DataSet

            Dim SqlParamCompID As New WovenServ.SqlParameter
            Dim SqlParambranchID As New WovenServ.SqlParameter
            Dim SqlParamFromdate As New WovenServ.SqlParameter
            Dim SqlParamTodate As New WovenServ.SqlParameter
            Dim dssview As New DataSet
            SqlParamCompID.ParameterName = "@Companyid"
            SqlParamCompID.DbType = WovenServ.DbType.Int64
            SqlParamCompID.Value = gblCompId

            SqlParambranchID.ParameterName = "@Branchid"
            SqlParambranchID.DbType = WovenServ.DbType.Int64
            SqlParambranchID.Value = gblBranchId

            SqlParamFromdate.ParameterName = "@Fromdate"
            SqlParamFromdate.DbType = WovenServ.DbType.Int64 'SqlDbType.BigInt
            ' Both date bounds go through DtToYMD and are sent with DbType Int64, like the id
            ' parameters.
            SqlParamFromdate.Value = DtToYMD(FromDate)

            SqlParamTodate.ParameterName = "@Todate"
            SqlParamTodate.DbType = WovenServ.DbType.Int64  'SqlDbType.BigInt
            SqlParamTodate.Value = DtToYMD(ToDate)

            Dim SqlParam() = {SqlParamCompID, SqlParambranchID, SqlParamFromdate, SqlParamTodate}
            ' The service result is an XML node; its OuterXml string is handed to GetDataSet to
            ' rebuild a DataSet.
            strparam = WovenService.FillDatasetFromProcedure("USP_Sales_Invoice_Alert", SqlParam).OuterXml
            dset = GetDataSet(strparam, "")
            If Not dset Is Nothing Then
                If dset.Tables.Count > 0 Then
                    If dset.Tables.Count = 0 Then
                        GridsalesInvAlert.MaxRows = 0
                        GridsalesInvAlert.MaxRows = 15
                        Exit Sub
                    Else
                        With GridsalesInvAlert
                            ' Sizing MaxRows to the record count leaves no stale rows from the
                            ' designer or an earlier fill. Grid rows start at 1, hence RowCount +
                            ' 1 below.
                            .MaxRows = dset.Tables(0).Rows.Count
                            For RowCount = 0 To dset.Tables(0).Rows.Count - 1
                                .Row = RowCount + 1
                                .Col = COLSalesInvoiceNo
                                ' Text columns go through ToString so a DBNull column becomes an
                                ' empty cell.
                                .Text = Trim(dset.Tables(0).Rows(RowCount).Item("Sales_Bill_No").ToString())
                                .Row = RowCount + 1
                                .Col = COLInvoiceDate
                                .Text = Trim(dset.Tables(0).Rows(RowCount).Item("Sales_Bill_Date"))
                                .Row = RowCount + 1
                                .Col = COLCustomer
                                .Text = Trim(dset.Tables(0).Rows(RowCount).Item("Customer").ToString())
                                .Row = RowCount + 1
                                .Col = COLInvoiceAmount
                                ' Val reads the numeric prefix of the value, and the format adds
                                ' grouping and two decimals, e.g. 1234.5 becomes "1,234.50".
                                .Text = Format(Val(dset.Tables(0).Rows(RowCount).Item("Net_Amount")), "#,#0.00")
                                ' The total adds the formatted cell text converted back to Double,
                                ' so it sums the two-decimal values shown rather than the raw
                                ' amounts.
                                invoicetotal += .Text
                                .Row = RowCount + 1
                                .Col = COLReceivedAmount
                                .Text = Format(Val(dset.Tables(0).Rows(RowCount).Item("Update_Received_Amount")), "#,#0.00")
                                .Row = RowCount + 1
                                .Col = COLCreditNoteAmount
                                .Text = Format(Val(dset.Tables(0).Rows(RowCount).Item("Update_Credit_Note_Amount")), "#,#0.00")
                                .Row = RowCount + 1
                                .Col = COLBalanceAmount
                                .Text = Format(Val(dset.Tables(0).Rows(RowCount).Item("BalanceAmount")), "#,#0.00")
                                .Row = RowCount + 1
                                .Col = COLPaymentmode
                                .Text = Trim(dset.Tables(0).Rows(RowCount).Item("PayMode").ToString())
                                ' A pay mode that trims to exactly "Credit" keeps the default
                                ' colour; any other value shades every column of the current row.
                                ' Only .Col changes here, so the shading stays on this row.
                                If Trim(dset.Tables(0).Rows(RowCount).Item("PayMode").ToString()) = "Credit" Then
                                Else
                                    .Col = COLSalesInvoiceNo
                                    .BackColor = Color.PeachPuff
                                    .Col = COLInvoiceDate
                                    .BackColor = Color.PeachPuff
                                    .Col = COLCustomer
                                    .BackColor = Color.PeachPuff
                                    .Col = COLInvoiceAmount
                                    .BackColor = Color.PeachPuff
                                    .Col = COLReceivedAmount
                                    .BackColor = Color.PeachPuff
                                    .Col = COLBalanceAmount
                                    .BackColor = Color.PeachPuff
                                    .Col = COLCreditNoteAmount
                                    .BackColor = Color.PeachPuff
                                    .Col = COLPaymentmode
                                    .BackColor = Color.PeachPuff
                                    .Col = COLPaymentReference
                                    .BackColor = Color.PeachPuff
                                    .Col = COLInvoicecreatedby
                                    .BackColor = Color.PeachPuff
                                End If
                                ' The row is set again before the last two columns, matching the
                                ' pattern used for every column.
                                .Row = RowCount + 1
                                .Col = COLPaymentReference
                                .Text = Trim(dset.Tables(0).Rows(RowCount).Item("Paydetails").ToString())
                                .Row = RowCount + 1
                                .Col = COLInvoicecreatedby
                                .Text = Trim(dset.Tables(0).Rows(RowCount).Item("Invoice_customer").ToString())
                            Next RowCount
                        End With
                        ' The total is shown with "#0.00", without the group separator used in the
                        ' grid cells.
                        txtboxinvoicetot.Text = invoicetotal.ToString("#0.00")
                    End If
                Else
                    ' With no result tables, a form opened with this tag hides itself through
                    ' BeginInvoke, which queues Hide to run after the load handler returns.
                    If Me.Tag = "SalesInvoiceAlert" Then
                        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Hide))
                        Exit Sub
                    Else
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Escape pressed inside the grid closes the form; any other key is left to the grid.
    ''' </summary>
    Private Sub GridsalesInvAlert_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridsalesInvAlert.KeyDownEvent
        If e.keyCode = Keys.Escape Then
            Me.Close()
        Else
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
End Namespace
