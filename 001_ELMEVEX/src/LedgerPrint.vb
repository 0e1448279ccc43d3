' Finds the movements of a product, or of a serial number, for a company within a date range.
' GetMovements checks the filters, calls the procedure and returns its first table or Nothing.
' Load puts that table in the grid, and Show Report hands it to the RDLC viewer; each button calls
' the service afresh. The company and product boxes keep the name in Text and the id in Tag, both
' set by their search helps.
Namespace ELMEVEX
''' <summary>
''' Track Product (Tag "LedgerPrint"): where a product (or one serial of it) went, dated in a range: its opening serials,
''' purchase and sales bill lines through USP_ProductTracking_Report (typed DataSet ProductTrackDS). Load fills the grid;
''' Print hands the rows to the report viewer.
''' </summary>
Partial Public Class LedgerPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load's Init sets the form's controls, so InitializeComponent must have created them first.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub LedgerPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    ''' <summary>
    ''' Starts from the logged-in company, with the current date at both ends. The serial box has
    ''' text only and no id.
    ''' </summary>
    Private Sub Init()
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxProduct.Text = ""
        TextBoxProduct.Tag = ""
        TextBoxSerialNo.Text = ""
        GridDtls.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Every parameter goes as a string whatever its value. Ids arrive already passed through Val,
    ''' and dates arrive formatted yyyy-MM-dd.
    ''' </summary>
    Private Shared Function Param(ByVal Name As String, ByVal Value As Object) As WovenServ.SqlParameter
        Return New WovenServ.SqlParameter With {.ParameterName = Name, .DbType = WovenServ.DbType.String, .Value = Value}
    End Function

    ''' <summary>The movements the filters name; Nothing, after its message, when a filter is wrong or none is found.</summary>
    Private Function GetMovements() As DataTable
        ' The checks run in order and stop at the first failure: company, then product or serial,
        ' then the date order.
        If Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please select the company", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        ElseIf Val(TextBoxProduct.Tag) = 0 And Trim(TextBoxSerialNo.Text) = "" Then
            MsgBox("Please select the product or enter the serial no", MsgBoxStyle.Information, Me.Text)
            TextBoxProduct.Focus()
            Return Nothing
        ElseIf DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
            MsgBox("From date should not be greater than To date", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        End If
        Dim Params() As WovenServ.SqlParameter = {Param("@Company_Id", Val(TextBoxCompany.Tag)), Param("@ProductId", Val(TextBoxProduct.Tag)),
            Param("@SerialNo", Trim(TextBoxSerialNo.Text)), Param("@FromDate", Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")), Param("@ToDate", Format(DateTimePickerToDate.Value, "yyyy-MM-dd"))}
        Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_ProductTracking_Report", Params).OuterXml, "")
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
            ' Clearing the grid keeps an earlier result from staying on screen after an empty
            ' search.
            GridDtls.DataSource = Nothing
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        End If
        Return ds.Tables(0)
    End Function

    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            Dim Movements = GetMovements()
            If Movements Is Nothing Then Exit Sub
            GridDtls.DataSource = Movements
            ' Each of these four must be a column of the result. A missing one raises an error
            ' that the Catch below shows.
            For Each Col In {"Company_Id", "LedgerId", "Branch_Id", "ProductId"}
                GridDtls.Columns(Col).Visible = False
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Try
            Dim Movements = GetMovements()
            If Movements Is Nothing Then Exit Sub
            Dim frmRDLCReport As New frmRDLCReportViewer
            frmRDLCReport.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\ProductTrack.rdlc"
            Dim Parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' Each pair is a name and its value. The dates go as the pickers display them, not as
            ' the yyyy-MM-dd text sent to the procedure.
            For Each P In {({"CompanyName", Trim(TextBoxCompany.Text)}), ({"FromDate", DateTimePickerFromDate.Text}), ({"ToDate", DateTimePickerToDate.Text})}
                Dim RP As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = P(0)}
                RP.Values.Add(P(1))
                Parameters.Add(RP)
            Next
            frmRDLCReport.ReportViewer1.LocalReport.SetParameters(Parameters)
            ' This source name must match the dataset in ProductTrack.rdlc. This button does not
            ' fill the grid.
            frmRDLCReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ProductTrackDS_USP_ProductTracking_Report", Movements))
            frmRDLCReport.ReportViewer1.RefreshReport()
            frmRDLCReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            ' In a single-line If, the statement after the colon is conditional too, so the text
            ' and the id change together, and only when a company is picked.
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub TextBoxProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The product help gets no extra condition, unlike the company help's active-only one.
            Dim Help = New clsGblSearch().ELMEVEX_ProductDetailsHelp_General(Trim(TextBoxProduct.Text), "")
            If Help.Ret = True Then TextBoxProduct.Text = Trim(Help.Product_Details_Description) : TextBoxProduct.Tag = Val(Help.Product_Details_Id)
        End If
    End Sub

    Private Sub TextBoxProduct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyUp
        ' Only a fully empty box clears the id; a box holding only spaces keeps it.
        If Len(TextBoxProduct.Text) = 0 Then TextBoxProduct.Tag = ""
    End Sub

End Class
End Namespace
