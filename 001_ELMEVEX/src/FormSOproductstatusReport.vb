' Lets the user pick a company, a required item, a date range and a status, then shows that item's
' sales order lines in a Spread grid or in an RDLC report window. Load and Print both go through
' ReportRows, which refuses to run without a picked company id and a picked item id. It sends the
' item as @Product_Id with the customer fixed at 0, and returns the first result table. The
' company and item boxes keep their ids in Tag, which the help lookups fill and the KeyUp handlers
' clear. Load and Clear share one reset routine.
Imports Microsoft.Reporting.WinForms

Namespace ELMEVEX
''' <summary>
''' Item Wise Tracking (Tag "SoproductstatusReport"): the lines of the item picked in the company's sales orders in the
''' dates, ordered, delivered and billed quantity, the balances and their status, all lines or only the pending or
''' completed ones, through Usp_SOOrderStatusReport. Load fills the grid, Print opens the same rows in the report viewer.
''' </summary>
Partial Public Class FormSOproductstatusReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls the Clear handler so the opening state and a reset are identical.
    ''' </summary>
    Private Sub FormSOproductstatusReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonCancel_Click(sender, e)
    End Sub

    ''' <summary>Clear: the login company, no item, all lines of the month so far, an empty grid.</summary>
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Starts on the login company with its id in the Tag; the item box starts with no id, so
        ' nothing runs until an item is picked.
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxItem.Text = ""
        TextBoxItem.Tag = ""
        ' The first status entry's text is what ReportRows sends as @Status.
        ComboBoxStatus.SelectedIndex = 0
        DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
        DateTimePickerToDate.Value = Today
        GridDtls.MaxRows = 0
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        ' F2 or Enter opens the company help filtered by the typed text and by active companies. A
        ' cancelled help leaves the name and id unchanged.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' An emptied or spaces-only box loses its company id, which ReportRows then reports.
        If Trim(TextBoxCompany.Text) = "" Then TextBoxCompany.Tag = ""
    End Sub

    Private Sub TextBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Unlike the company and customer helps, this search adds no active-only condition. A
            ' confirmed pick stores the item's description as the text and its id in the Tag.
            Dim Help As clsGblSearch.ELMEVEX_ProductDetailsType = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(TextBoxItem.Text), "")
            If Help.Ret = True Then TextBoxItem.Text = Trim(Help.Product_Details_Description) : TextBoxItem.Tag = Val(Help.Product_Details_Id)
        End If
    End Sub

    Private Sub TextBoxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyUp
        ' Only a truly empty box clears the id; spaces left behind keep the old item.
        If Len(TextBoxItem.Text) = 0 Then TextBoxItem.Tag = ""
    End Sub

    ''' <summary>The order lines of the filters; Nothing, after its message, without a company, an item or lines.</summary>
    Private Function ReportRows() As DataTable
        ' The company check comes first, so the item message appears only once a company id is
        ' set.
        If Trim(TextBoxCompany.Text) = "" Or Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Return Nothing
        End If
        ' A typed item name without a search pick has an empty Tag, Val gives 0, and the request
        ' is refused here.
        If Trim(TextBoxItem.Text) = "" Or Val(TextBoxItem.Tag) = 0 Then
            MsgBox("Please Select the Item", MsgBoxStyle.Information, Me.Text)
            TextBoxItem.Focus()
            Return Nothing
        End If
        ' Customer is fixed at 0 and the item id fills @Product_Id, the reverse of the sales order
        ' status form that shares this procedure. Dates go as yyyy-MM-dd strings.
        Dim Parms() As WovenServ.SqlParameter = {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerToDate.Value, "yyyy-MM-dd")},
            New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = 0},
            New WovenServ.SqlParameter With {.ParameterName = "@Product_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxItem.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@Status", .DbType = WovenServ.DbType.String, .Value = ComboBoxStatus.Text}}
        ' The XML text of the service's reply is rebuilt into a DataSet, and only the first table
        ' is returned.
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("Usp_SOOrderStatusReport", Parms).OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found")
            ' The grid is emptied even when Print asked, so no earlier item's lines stay visible
            ' after an empty search.
            GridDtls.MaxRows = 0
            Return Nothing
        End If
        Return Ds.Tables(0)
    End Function

    ''' <summary>Load: the order lines in the grid under their headings, the quantities (third entry "N") in the decimals set.</summary>
    Private Sub ButtonLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            ' There are no item columns because every line belongs to the one item picked. Entries
            ' with a third item, five here, are the quantities, which get number formatting.
            Dim Cols As String()() = {({"Order_No", "SO No"}), ({"Order_Date", "SO Date"}), ({"Customer_Name", "Customer"}), ({"Order_Qty", "Ordered", "N"}),
                                      ({"Update_DC_Qty", "Delivered", "N"}), ({"DNBalanceQty", "To Deliver", "N"}), ({"DNStatus", "DN Status"}), ({"update_sales_bill_qty", "Billed", "N"}),
                                      ({"BalanceQty", "Balance", "N"}), ({"InvoiceStatus", "Invoice Status"})}
            ' Zero rows first, then the column count and the row count, so each Load starts from a
            ' blank grid.
            GridDtls.MaxRows = 0
            GridDtls.MaxCols = Cols.Length
            GridDtls.MaxRows = Table.Rows.Count
            For c As Integer = 0 To Cols.Length - 1
                GridDtls.SetText(c + 1, 0, Cols(c)(1))
            Next
            For i As Integer = 0 To Table.Rows.Count - 1
                GridDtls.Row = i + 1
                For c As Integer = 0 To Cols.Length - 1
                    GridDtls.Col = c + 1
                    Dim V As Object = Table.Rows(i)(Cols(c)(0))
                    ' Both IIf branches are evaluated, and the choice depends only on whether the
                    ' entry has a third item. A quantity of 2.5 with a format of 0.00 shows as
                    ' 2.50; a null shows as 0.00.
                    GridDtls.Text = IIf(Cols(c).Length > 2, Format(Val(V.ToString), Gen_Roundoff_Format), Trim(V.ToString))
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Print: the order lines in the report viewer, with the company's name, the item and the dates.</summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Try
            Dim Table As DataTable = ReportRows()
            If Table Is Nothing Then Exit Sub
            ' A new viewer is created on each Print, so reports for different items can stay open
            ' side by side.
            Dim FrmRdlc As New frmRDLCReportViewer
            FrmRdlc.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\SOproductstatusReport.rdlc"
            Dim Parameters As New List(Of ReportParameter)
            ' The heading adds the item's description to the status and the displayed picker
            ' dates. Both parameter names must be declared in SOproductstatusReport.rdlc.
            For Each NameValue As String() In {({"CompanyName", Trim(TextBoxCompany.Text)}),
                    ({"ReportHeading", "Item Wise Tracking of " & Trim(TextBoxItem.Text) & " (" & ComboBoxStatus.Text & ") Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & Trim(DateTimePickerToDate.Text)})}
                Dim Parameter As New ReportParameter
                Parameter.Name = NameValue(0)
                Parameter.Values.Add(NameValue(1))
                Parameters.Add(Parameter)
            Next
            ' This is the same data source name as the sales order status report, since both read
            ' this procedure's result; it must match the dataset name in this report file.
            FrmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("SoStatus_Usp_SOOrderStatusReport", Table))
            FrmRdlc.ReportViewer1.LocalReport.SetParameters(Parameters)
            FrmRdlc.ShowInTaskbar = True
            FrmRdlc.ReportViewer1.RefreshReport()
            FrmRdlc.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The form sees Escape pressed in its controls only with KeyPreview switched on.
    ''' </summary>
    Private Sub FormSOproductstatusReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
