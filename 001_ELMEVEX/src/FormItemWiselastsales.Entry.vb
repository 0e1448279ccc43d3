' Drives a screen listing the items sold to customers between two dates. The company, an optional
' customer and an optional item are chosen through search helps that keep the name in the box and
' the id in its Tag. ItemSales turns those ids and the dates into parameters for one stored
' procedure and returns its first table, or Nothing after a message. Load writes that table into
' the grid, one row per sale, and Print sends the same table to the report viewer. Each calls the
' procedure afresh with the filters then on screen.
Namespace ELMEVEX
Partial Public Class FormItemWiselastsales
    Inherits System.Windows.Forms.Form

    ''' <summary>The screen opens on its Customer Item Details page for the company of the login and today.</summary>
    Private Sub FormItemWiselastsales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    ''' <summary>As the sibling report screens: the login company's address, until a report reads the company header.</summary>
    Private Sub FormItemWiselastsales_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormItemWiselastsales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormItemWiselastsales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>A minimized window takes the tool-window border; restored, the sizable one.</summary>
    Private Sub FormItemWiselastsales_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub Init()
        ' The login company is the default, and its id, kept in Tag, limits the customer search
        ' and the report.
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        ' Empty Tags mean no customer filter and no item filter; Val reads them as 0.
        TextBoxCustomer.Text = "" : TextBoxCustomer.Tag = ""
        TxtboxItemDesc.Text = "" : TxtboxItemDesc.Tag = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        ComboBoxDateType.SelectedIndex = 0
        TabControl.SelectedTab = TabCusItemD
        ' Setting no rows empties the grid of any earlier load.
        GridCusDtls.MaxRows = 0
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        ' Any key other than F2 or Enter leaves the box alone.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' Offers active ledgers of the Sundry Debtors group that belong to the company in the
        ' company box or are common to all companies. The company id enters the filter through
        ' Val, so only a number goes into the text.
        Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y' and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) and GroupName = 'Sundry Debtors'", "")
        If Help.Ret = True Then TextBoxCustomer.Text = Trim(Help.Customer_Name) : TextBoxCustomer.Tag = Val(Help.Customer_Id)
    End Sub

    Private Sub TxtboxItemDesc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtboxItemDesc.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then ProductDetails_Help()
    End Sub

    ''' <summary>The items the customer (all, when none is picked) bought in the dates, the item picked alone when one is, latest sale first.</summary>
    Private Function ItemSales() As DataTable
        ' Ids go through Val, so an empty Tag becomes 0; the dates go as yyyy-MM-dd text with no
        ' time.
        Dim Values As New Dictionary(Of String, Object) From {{"@Company_Id", Val(TextBoxCompany.Tag)}, {"@Customer_Id", Val(TextBoxCustomer.Tag)},
            {"@Product_Details_Id", Val(TxtboxItemDesc.Tag)}, {"@FromDate", Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")}, {"@ToDate", Format(DateTimePickerToDate.Value, "yyyy-MM-dd")}}
        ' The type follows the value: the date strings go as String and every id, a number from
        ' Val, goes as Int64. For example, @FromDate is sent as String and @Company_Id as Int64.
        Dim Params = Values.Select(Function(v) New WovenServ.SqlParameter With {.ParameterName = v.Key, .Value = v.Value,
                                       .DbType = If(TypeOf v.Value Is String, WovenServ.DbType.String, WovenServ.DbType.Int64)}).ToArray()
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_CustomerWise_ItemSales_Report", Params).OuterXml)
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found")
            Return Nothing
        End If
        Return Ds.Tables(0)
    End Function

    Private Sub Buttonload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttonload.Click
        ' The grid is emptied first, so a query with no rows leaves it blank.
        GridCusDtls.MaxRows = 0
        Dim Sales = ItemSales()
        If Sales Is Nothing Then Exit Sub
        With GridCusDtls
            .MaxRows = Sales.Rows.Count
            For i As Integer = 0 To Sales.Rows.Count - 1
                ' Grid rows start at 1, hence i + 1.
                .Row = i + 1
                .Col = coldesc : .Text = Trim(Sales.Rows(i)("Product_Details_Description"))
                ' The bill id is kept in the cell's tag behind the bill number.
                .Col = COLNO : .Text = Trim(Sales.Rows(i)("Sales_Bill_No")) : .CellTag = Val(Sales.Rows(i)("Sales_Bill_Id"))
                .Col = COLINVOICEDATE : .Text = Trim(Sales.Rows(i)("Sales_Bill_Date"))
                .Col = COLQUANTITY : .Text = Val(Sales.Rows(i)("Quantity"))
                .Col = COLRATE : .Text = Format(Val(Sales.Rows(i)("Rate")), "#0.00")
                .Col = COLUOM : .Text = Trim(Sales.Rows(i)("UOM_Description"))
            Next
        End With
    End Sub

    ''' <summary>Print opens the same rows in the report viewer.</summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Print queries again rather than reading the grid, so it needs no earlier Load.
        Dim Sales = ItemSales()
        If Sales Is Nothing Then Exit Sub
        Dim Viewer As New frmRDLCReportViewer
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\CustomerWiseItemSales.rdlc"
        ' The data source name must match the dataset name in the report file.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("CustomerWiseItemSales", Sales))
        Dim Heading As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "ReportHeading"}
        Heading.Values.Add("Customer Wise Item Sales Between " & Trim(DateTimePickerFromDate.Text) & " and " & Trim(DateTimePickerToDate.Text))
        Viewer.ReportViewer1.LocalReport.SetParameters(New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {Heading})
        Viewer.ReportViewer1.RefreshReport()
        Viewer.Show()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

End Class
End Namespace
