' Builds one of two purchase reports, chosen by the form's Tag: a list of purchase bills, or item
' totals per supplier. ReportRows checks the company, builds the parameters and runs either an
' inline grouped query or the register procedure. Load and Print both call ReportRows, so they get
' the same rows for the same filters. Columns maps the result's column names to grid headings for
' Load. Print hands the whole table to the report viewer, together with a company header fetched
' separately. Company and supplier ids travel in the text boxes' Tag properties: the help searches
' fill them, and emptying the text clears them.
Imports Microsoft.Reporting.WinForms

Namespace ELMEVEX
''' <summary>
''' Purchase Register (Tag "PurchaseRegister"): the purchase bills of the company in the dates, of the supplier when one
''' is picked, through USP_Purchase_Register_RdlcReport (PurchaseRegister.rdlc, typed DataSet PurchaseRegisterPrint).
''' Supplier Wise Item Purchase (Tag "SupplierWiseItemPurchase"): what each supplier's bills brought of each item.
''' Load fills the grid, Print opens the same rows in the report viewer.
''' </summary>
Partial Public Class FormPurchaseReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by Print, from the company header row, as Address1,Address2,City - Zip_Code, and
    ''' passed on as the CompanyAddress report parameter. Empty parts still leave their separators
    ''' in place.
    ''' </summary>
    Dim companyAddress As String

    ''' <summary>The grid's columns of the Tag's report: the row's column, its heading, and "N" for a number shown in the amount format.</summary>
    Private Function Columns() As String()()
        ' Each entry is {source column, heading}, or {source column, heading, "N"}. Load treats
        ' any entry with more than two elements as numeric. Every source name must exist in the
        ' result of the matching query or procedure, or the row lookup in Load throws.
        If Trim(CStr(Me.Tag)) = "SupplierWiseItemPurchase" Then
            Return {({"Customer_Name", "Supplier"}), ({"ItemCode", "Item Code"}), ({"Product_Details_Description", "Item"}), ({"UOM_Description", "UOM"}),
                    ({"Quantity", "Quantity", "N"}), ({"Rate", "Avg Rate", "N"}), ({"Amount", "Amount", "N"})}
        End If
        Return {({"PurNo", "Bill No"}), ({"PurDate", "Bill Date"}), ({"Customer_Name", "Supplier"}), ({"PurInvNo", "Invoice No"}), ({"PurInvDate", "Invoice Date"}),
                ({"TGrossAmt", "Gross", "N"}), ({"TDisAmt", "Discount", "N"}), ({"VAT_Amount", "Tax", "N"}), ({"BillNetAmt", "Net Amount", "N"})}
    End Function

    Private Sub FormPurchaseReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title also serves as the message box caption and as the start of the printed
        ' ReportHeading, so it must track the Tag.
        Me.Text = IIf(Trim(CStr(Me.Tag)) = "SupplierWiseItemPurchase", "Supplier Wise Item Purchase", "Purchase Register")
        ' Load reuses the Clear handler so the first screen has the same defaults as a cleared
        ' one.
        ButtonCancel_Click(sender, e)
    End Sub

    ''' <summary>Clear: the login company, no supplier, the month so far, an empty grid.</summary>
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' The company id is held as a number in Tag; ReportRows refuses to run when it is 0.
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxSupplier.Text = ""
        ' An empty supplier tag gives Val 0, which both queries read as "every supplier".
        TextBoxSupplier.Tag = ""
        ComboBoxDateType.SelectedIndex = 0
        ' The range starts on the first of the current month; opened on the 17th, it runs from the
        ' 1st to the 17th.
        DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
        DateTimePickerToDate.Value = Today
        ' MaxRows 0 removes every data row from the grid.
        GridDtls.MaxRows = 0
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' F2 or Enter opens the company search, seeded with the typed text and limited to
            ' active companies. Text and Tag change only when a row is chosen.
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Clearing the name also clears the id, so ReportRows cannot run with an empty name and a
        ' leftover id.
        If Trim(TextBoxCompany.Text) = "" Then TextBoxCompany.Tag = ""
    End Sub

    ''' <summary>The supplier help: active ledgers of Sundry Creditors of the company or common.</summary>
    Private Sub TextBoxSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The search condition filters on gblCompId, the login company, not on the company
            ' picked in TextBoxCompany.
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxSupplier.Text), " and tc.Active = 'Y' and GroupName = 'Sundry Creditors' and (Company_Id =" & Val(gblCompId) & " or Common=1) ", "")
            If Help.Ret = True Then TextBoxSupplier.Text = Trim(Help.Customer_Name) : TextBoxSupplier.Tag = Val(Help.Customer_Id)
        End If
    End Sub

    Private Sub TextBoxSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        ' As with the company box, an emptied supplier name drops the supplier id, which returns
        ' the report to all suppliers.
        If Len(TextBoxSupplier.Text) = 0 Then TextBoxSupplier.Tag = ""
    End Sub

    ''' <summary>The rows of the Tag's report; Nothing, after its message, without a company or rows.</summary>
    Private Function ReportRows() As DataTable
        ' Both a name and a non-zero id are needed. Typed text that was never confirmed through
        ' the search leaves the Tag at 0 and stops here.
        If Trim(TextBoxCompany.Text) = "" Or Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Return Nothing
        End If
        ' Date type index 1 means a single day: the To date takes the From value, so a From date
        ' of the 5th gives the 5th to the 5th. Any other index uses the To picker.
        Dim ToDate As Date = IIf(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)
        ' The same four parameters serve both branches. Dates go as yyyy-MM-dd strings, and a
        ' supplier of 0 means no supplier filter.
        Dim Parms() As WovenServ.SqlParameter = {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(ToDate, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@Supplier_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxSupplier.Tag)}}
        Dim Ds As DataSet
        If Trim(CStr(Me.Tag)) = "SupplierWiseItemPurchase" Then
            ' Groups bill lines by supplier, item and unit. Rate is amount over quantity, rounded
            ' to 2 places, and 0 when the quantity sums to 0: 10 units for 1234.50 give 123.45.
            ' The unit is the line's actual unit when present, else the product's own.
            Ds = ModMain.FillDatasetFromQuery("select CM.Customer_Name,P.ItemCode,P.Product_Details_Description,isnull(U.UOM_Description,'') as UOM_Description,sum(isnull(D.Quantity,0)) as Quantity," &
                 "case when sum(isnull(D.Quantity,0))=0 then 0 else round(sum(isnull(D.Amount,0))/sum(isnull(D.Quantity,0)),2) end as Rate,sum(isnull(D.Amount,0)) as Amount" &
                 " from Elmevex_PurchaseBill_Hdr as H inner join Elmevex_PurchaseBill_Dtl as D on D.PurId=H.PurId inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=H.Supplier_Id" &
                 " inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Details_Id left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=isnull(D.Act_UOM,P.UOM_Id)" &
                 " where H.Company_Id=@Company_Id and convert(date,H.PurDate) between @FromDate and @ToDate and (@Supplier_Id::bigint=0 or H.Supplier_Id=@Supplier_Id::bigint)" &
                 " group by CM.Customer_Name,P.ItemCode,P.Product_Details_Description,U.UOM_Description order by CM.Customer_Name,P.Product_Details_Description", Parms)
        Else
            ' The service returns the procedure's result as XML, and GetDataSet turns its OuterXml
            ' back into a DataSet.
            Ds = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Purchase_Register_RdlcReport", Parms).OuterXml, "")
        End If
        ' No DataSet, no table and no rows all end the same way: a message, an emptied grid and
        ' Nothing for the caller.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found")
            GridDtls.MaxRows = 0
            Return Nothing
        End If
        Return Ds.Tables(0)
    End Function

    ''' <summary>Load: the report's rows in the grid under their headings.</summary>
    Private Sub ButtonLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            ' Nothing means ReportRows has already told the user why.
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            Dim Cols = Columns()
            ' Rows go to 0 before the new column and row counts are set, so no row from the
            ' previous result is left showing.
            GridDtls.MaxRows = 0
            GridDtls.MaxCols = Cols.Length
            GridDtls.MaxRows = Table.Rows.Count
            For c As Integer = 0 To Cols.Length - 1
                ' Row 0 holds the headings; data rows and columns start at 1, so column c of
                ' Columns lands in grid column c + 1.
                GridDtls.SetText(c + 1, 0, Cols(c)(1))
            Next
            For i As Integer = 0 To Table.Rows.Count - 1
                GridDtls.Row = i + 1
                For c As Integer = 0 To Cols.Length - 1
                    GridDtls.Col = c + 1
                    Dim V As Object = Table.Rows(i)(Cols(c)(0))
                    ' Numeric columns go through Val and the global amount format; every other
                    ' column is shown as trimmed text.
                    GridDtls.Text = IIf(Cols(c).Length > 2, Format(Val(V.ToString), Gen_Roundoff_Format), Trim(V.ToString))
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Print: the report's rows in the report viewer, with the company's name and address and the dates.</summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Try
            ' The same checks and rows as Load; the grid is left untouched when rows are found.
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            ' The company header comes from its own procedure, called with the same company id as
            ' the report data.
            Dim Header As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}}).OuterXml, "")
            ' Without a header row nothing is printed, even if report rows were found.
            If Header Is Nothing OrElse Header.Tables.Count = 0 OrElse Header.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Sub
            With Header.Tables(0).Rows(0)
                companyAddress = Trim(.Item("Address1").ToString) & "," & Trim(.Item("Address2").ToString) & "," & Trim(.Item("City").ToString) & " - " & Trim(.Item("Zip_Code").ToString)
            End With
            ' Any Tag other than SupplierWiseItemPurchase counts as the register, matching the
            ' default branch of Columns and ReportRows.
            Dim Register As Boolean = Trim(CStr(Me.Tag)) <> "SupplierWiseItemPurchase"
            Dim FrmRdlc As New frmRDLCReportViewer
            ' The RDLC file is read from an RDLC folder under the application's startup path.
            FrmRdlc.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\" & IIf(Register, "PurchaseRegister.rdlc", "SupplierWiseItemPurchase.rdlc")
            Dim Parameters As New List(Of ReportParameter)
            For Each NameValue As String() In {({"CompanyName", Trim(TextBoxCompany.Text)}), ({"CompanyAddress", companyAddress}),
                    ({"ReportHeading", CStr(Me.Text & " Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))})}
                Dim Parameter As New ReportParameter
                Parameter.Name = NameValue(0)
                Parameter.Values.Add(NameValue(1))
                Parameters.Add(Parameter)
            Next
            ' The data source name must equal the dataset name inside the chosen RDLC file, or the
            ' local report cannot bind the table.
            FrmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource(IIf(Register, "PurchaseRegisterPrint_USP_Purchase_Register_RdlcReport", "SupplierWiseItemPurchase"), Table))
            FrmRdlc.ReportViewer1.LocalReport.SetParameters(Parameters)
            FrmRdlc.ShowInTaskbar = True
            FrmRdlc.ReportViewer1.ZoomMode = ZoomMode.Percent
            FrmRdlc.ReportViewer1.ZoomPercent = 100
            FrmRdlc.ReportViewer1.RefreshReport()
            ' The viewer opens non-modally, so several reports can stay open beside this form.
            FrmRdlc.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FormPurchaseReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
