' ReportRows is the one path to the data for both buttons. It checks that a company is chosen,
' runs the procedure through the web service with the company id, both dates as yyyy-MM-dd text
' and the customer id, and parses the returned XML into a table. Load copies that table into the
' grid column by column, while Print binds it to an RDLC report with two text parameters. The
' company and customer boxes keep their ids in Tag, which a search sets and the KeyUp handlers
' clear when the text is emptied. Form load and Clear share ButtonCancel_Click.
Imports Microsoft.Reporting.WinForms

Namespace ELMEVEX
''' <summary>
''' Sales Order Tracking (Tag "R"): the company's sales orders in the dates (of the customer when one is picked), one row
''' each: the customer's PO reference, the delivery date and the days it is late, closed or not, and how far its challans
''' and bills have gone, through USP_Sales_Order_Tracking. Load fills the grid, Print opens the same rows in the report viewer.
''' </summary>
Partial Public Class FormSalesOrderTracking
    Inherits System.Windows.Forms.Form

    Private Sub FormSalesOrderTracking_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonCancel_Click(sender, e)
    End Sub

    ''' <summary>Clear: the login company, no customer, the orders of the month so far, an empty grid.</summary>
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxCustomer.Text = ""
        TextBoxCustomer.Tag = ""
        ' Example: on 15 March the range runs from 1 March to 15 March.
        DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
        DateTimePickerToDate.Value = Today
        ' MaxRows 0 empties the grid.
        GridDtls.MaxRows = 0
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Only active companies are offered; a pick sets the name and puts the id in Tag.
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Emptying the box drops the id, so ReportRows then asks for a company.
        If Trim(TextBoxCompany.Text) = "" Then TextBoxCompany.Tag = ""
    End Sub

    ''' <summary>The customer help: the active ledgers, as the sales reports pick them.</summary>
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y'")
            If Help.Ret = True Then TextBoxCustomer.Text = Trim(Help.Customer_Name) : TextBoxCustomer.Tag = Val(Help.Customer_Id)
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' A blank Tag goes to the procedure as customer id 0 through Val.
        If Len(TextBoxCustomer.Text) = 0 Then TextBoxCustomer.Tag = ""
    End Sub

    ''' <summary>The orders of the filters; Nothing, after its message, without a company or orders.</summary>
    Private Function ReportRows() As DataTable
        ' Both the text and a non-zero id are required.
        If Trim(TextBoxCompany.Text) = "" Or Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Return Nothing
        End If
        Dim Parms() As WovenServ.SqlParameter = {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerToDate.Value, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomer.Tag)}}
        ' The service returns the result as XML, and GetDataSet turns it back into a DataSet.
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Sales_Order_Tracking", Parms).OuterXml, "")
        ' No table or no rows shows the message, empties the grid and returns Nothing, so both
        ' callers stop.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found")
            GridDtls.MaxRows = 0
            Return Nothing
        End If
        Return Ds.Tables(0)
    End Function

    ''' <summary>Load: the orders in the grid under their headings.</summary>
    Private Sub ButtonLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            ' Each entry pairs a result column name with its grid heading; the entry order is the
            ' grid column order.
            Dim Cols As String()() = {({"Order_No", "SO No"}), ({"Order_Date", "SO Date"}), ({"Customer_Name", "Customer"}), ({"Cust_PO_Ref", "Cust PO Ref"}),
                                      ({"Cust_PO_Ref_dt", "PO Date"}), ({"Delivery_Date", "Delivery Date"}), ({"delaydays", "Delay Days"}), ({"Closed", "Closed"}),
                                      ({"DCStatus", "DC Status"}), ({"InvoiceStatus", "Invoice Status"})}
            ' Setting MaxRows to 0 first drops the old rows before the grid is sized for the new
            ' table.
            GridDtls.MaxRows = 0
            GridDtls.MaxCols = Cols.Length
            GridDtls.MaxRows = Table.Rows.Count
            For c As Integer = 0 To Cols.Length - 1
                ' Row 0 is the heading row; data rows and columns count from 1.
                GridDtls.SetText(c + 1, 0, Cols(c)(1))
            Next
            For i As Integer = 0 To Table.Rows.Count - 1
                GridDtls.Row = i + 1
                For c As Integer = 0 To Cols.Length - 1
                    GridDtls.Col = c + 1
                    Dim V As Object = Table.Rows(i)(Cols(c)(0))
                    ' Entries with more than two items would show their value as a number through
                    ' Gen_Roundoff_Format, others as trimmed text; every entry above has two, so
                    ' all cells are text.
                    GridDtls.Text = IIf(Cols(c).Length > 2, Format(Val(V.ToString), Gen_Roundoff_Format), Trim(V.ToString))
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Print: the orders in the report viewer, with the company's name and the dates.</summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Try
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            Dim FrmRdlc As New frmRDLCReportViewer
            ' The report file is read from the RDLC folder under the program's start folder.
            FrmRdlc.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\SalesOrderTracking.rdlc"
            Dim Parameters As New List(Of ReportParameter)
            For Each NameValue As String() In {({"CompanyName", Trim(TextBoxCompany.Text)}),
                    ({"ReportHeading", "Sales Order Tracking Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & Trim(DateTimePickerToDate.Text)})}
                Dim Parameter As New ReportParameter
                Parameter.Name = NameValue(0)
                Parameter.Values.Add(NameValue(1))
                Parameters.Add(Parameter)
            Next
            ' The data source name has to match the dataset name inside SalesOrderTracking.rdlc
            ' for the report to find the rows.
            FrmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("SalesOrderTracking_USP_Sales_Order_Tracking", Table))
            FrmRdlc.ReportViewer1.LocalReport.SetParameters(Parameters)
            FrmRdlc.ShowInTaskbar = True
            ' The report is refreshed once its data and parameters are set, then the viewer opens
            ' without blocking this form.
            FrmRdlc.ReportViewer1.RefreshReport()
            FrmRdlc.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FormSalesOrderTracking_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
