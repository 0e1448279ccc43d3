' Fills a stock grid, or a report viewer, from the same stored-procedure rows, filtered by a
' company, an optional warehouse and item, and a date. Each filter box keeps the display name in
' Text and the numeric id in Tag. The help lookups on F2 or Enter set both, and each KeyUp handler
' blanks the Tag once its box is emptied. ReportRows is the only place the filters are read and
' the query is run. Load and Print both call it first and stop when it returns Nothing, after it
' has already shown its message.
Imports Microsoft.Reporting.WinForms

Namespace ELMEVEX
''' <summary>
''' Warehouse wise Stock (Tag "Stock"): the stock of each product in each warehouse of the company on a date (of one
''' warehouse or one item when picked): opening, in, out, on hand and its value at the purchase rate, through
''' USP_Warehouse_Stock_Report. Load fills the grid, Print opens the same rows in the report viewer.
''' </summary>
Partial Public Class FormWarehouseStock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilt by each Print from the company header row and passed to the report as
    ''' CompanyAddress; nothing else reads it.
    ''' </summary>
    Dim companyAddress As String

    Private Sub FormWarehouseStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonCancel_Click(sender, e)
    End Sub

    ''' <summary>Clear: the login company, all warehouses and items, stock as on today, an empty grid.</summary>
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' The company id is stored as a number, while the warehouse and item Tags are blanked to
        ' "". Val turns "" into 0, which is what ReportRows sends when nothing is picked.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxWarehouse.Text = ""
        TextBoxWarehouse.Tag = ""
        TextBoxItem.Text = ""
        TextBoxItem.Tag = ""
        DateTimePickerToDate.Value = Today
        ' Zero rows empties the grid, so rows from an earlier load don't stay under the reset
        ' filters.
        GridDtls.MaxRows = 0
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Without this, erasing the name would leave the old id in Tag and the query would still
        ' use it. A blank Tag also makes ReportRows refuse to run.
        If Trim(TextBoxCompany.Text) = "" Then TextBoxCompany.Tag = ""
    End Sub

    ''' <summary>The warehouse help: the warehouses of the chosen company.</summary>
    Private Sub TextBoxWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxWarehouse.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The filter is appended to the help's query as text; with no company picked, Val
            ' gives 0 and the clause reads " and TBM.Company_Id=0".
            Dim Help As clsGblSearch.ELMEVEX_WarehouseType = New clsGblSearch().ELMEVEX_WarehouseHelp(Trim(TextBoxWarehouse.Text), " and TBM.Company_Id=" & Val(TextBoxCompany.Tag))
            If Help.Ret = True Then TextBoxWarehouse.Text = Trim(Help.Warehouse_Name) : TextBoxWarehouse.Tag = Val(Help.Warehouse_Id)
        End If
    End Sub

    Private Sub TextBoxWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxWarehouse.KeyUp
        If Trim(TextBoxWarehouse.Text) = "" Then TextBoxWarehouse.Tag = ""
    End Sub

    ''' <summary>The item help: active products.</summary>
    Private Sub TextBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Unlike the warehouse help, the item list is not narrowed by the chosen company.
            Dim Help As clsGblSearch.ELMEVEX_ProductDetailsType = New clsGblSearch().ELMEVEX_ProductDetailsHelp(Trim(TextBoxItem.Text), " and V.Active = 'Y'", "")
            If Help.Ret = True Then TextBoxItem.Text = Trim(Help.Product_Details_Description) : TextBoxItem.Tag = Val(Help.Product_Details_Id)
        End If
    End Sub

    Private Sub TextBoxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyUp
        If Trim(TextBoxItem.Text) = "" Then TextBoxItem.Tag = ""
    End Sub

    ''' <summary>The stock rows of the filters; Nothing, after its message, without a company or rows.</summary>
    Private Function ReportRows() As DataTable
        If Trim(TextBoxCompany.Text) = "" Or Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Return Nothing
        End If
        ' The ids are Val of the Tags, so an unpicked warehouse or item goes as 0. The date goes
        ' as year-month-day text with a zero-padded month and day.
        Dim Parms() As WovenServ.SqlParameter = {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@Warehouse_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxWarehouse.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxItem.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerToDate.Value, "yyyy-MM-dd")}}
        ' The service returns the procedure's result as XML, and GetDataSet rebuilds a DataSet
        ' from its OuterXml; only the first table is used.
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Warehouse_Stock_Report", Parms).OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found")
            GridDtls.MaxRows = 0
            Return Nothing
        End If
        Return Ds.Tables(0)
    End Function

    ''' <summary>Load: the stock rows in the grid under their headings.</summary>
    Private Sub ButtonLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            ' Each entry holds the result column's name, its grid heading and, for numeric
            ' columns, a third element. Only whether that third element is present is checked; its
            ' value is never read.
            Dim Cols As String()() = {({"Warehouse_Name", "Warehouse"}), ({"ItemCode", "Item Code"}), ({"Product_Details_Description", "Item"}), ({"UOM_Description", "UOM"}),
                                      ({"Openning_Balance", "Opening", "N"}), ({"Inward", "In", "N"}), ({"Outward", "Out", "N"}), ({"Stock", "Stock", "N"}), ({"StockValue", "Value", "N"})}
            ' Rows are dropped before the column count changes, then the grid is sized to exactly
            ' the table's rows.
            GridDtls.MaxRows = 0
            GridDtls.MaxCols = Cols.Length
            GridDtls.MaxRows = Table.Rows.Count
            For c As Integer = 0 To Cols.Length - 1
                ' Row 0 is the heading row and columns count from 1, so entry c of Cols lands in
                ' grid column c + 1.
                GridDtls.SetText(c + 1, 0, Cols(c)(1))
            Next
            For i As Integer = 0 To Table.Rows.Count - 1
                GridDtls.Row = i + 1
                For c As Integer = 0 To Cols.Length - 1
                    GridDtls.Col = c + 1
                    Dim V As Object = Table.Rows(i)(Cols(c)(0))
                    ' A numeric cell goes through Val first, so a null value (whose ToString is
                    ' "") or non-numeric text shows as zero in Gen_Roundoff_Format. Text cells are
                    ' only trimmed.
                    GridDtls.Text = IIf(Cols(c).Length > 2, Format(Val(V.ToString), Gen_Roundoff_Format), Trim(V.ToString))
                Next
            Next
        Catch ex As Exception
            ' A column named in Cols but missing from the result raises here, and rows already
            ' written stay in the grid.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Print: the stock rows in the report viewer, with the company's name and address and the date.</summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Try
            ' Print runs the query again with the current filters, so it does not depend on Load
            ' having been pressed.
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            Dim Header As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}}).OuterXml, "")
            If Header Is Nothing OrElse Header.Tables.Count = 0 OrElse Header.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Sub
            With Header.Tables(0).Rows(0)
                ' Blank parts keep their separators: an empty Address2 gives "Address1,,City -
                ' Zip".
                companyAddress = Trim(.Item("Address1").ToString) & "," & Trim(.Item("Address2").ToString) & "," & Trim(.Item("City").ToString) & " - " & Trim(.Item("Zip_Code").ToString)
            End With
            Dim FrmRdlc As New frmRDLCReportViewer
            FrmRdlc.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\WarehouseStock.rdlc"
            Dim Parameters As New List(Of ReportParameter)
            ' These names must match the parameters defined in WarehouseStock.rdlc, or
            ' SetParameters fails and the Catch shows the error.
            For Each NameValue As String() In {({"CompanyName", Trim(TextBoxCompany.Text)}), ({"CompanyAddress", companyAddress}),
                    ({"ReportHeading", "Warehouse wise Stock as on " & Trim(DateTimePickerToDate.Text)})}
                Dim Parameter As New ReportParameter
                Parameter.Name = NameValue(0)
                Parameter.Values.Add(NameValue(1))
                Parameters.Add(Parameter)
            Next
            ' This data source name must equal the dataset name inside the .rdlc for the rows to
            ' bind.
            FrmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("WarehouseStock_USP_Warehouse_Stock_Report", Table))
            FrmRdlc.ReportViewer1.LocalReport.SetParameters(Parameters)
            FrmRdlc.ShowInTaskbar = True
            FrmRdlc.ReportViewer1.ZoomMode = ZoomMode.Percent
            FrmRdlc.ReportViewer1.ZoomPercent = 100
            FrmRdlc.ReportViewer1.RefreshReport()
            ' The viewer is shown modelessly, so each Print opens another viewer window while this
            ' form stays usable.
            FrmRdlc.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FormWarehouseStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
