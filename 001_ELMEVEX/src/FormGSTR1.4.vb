' Lets the user filter sales bills by company, customer, bill and date range, and produces a GSTR1
' report either in the RDLC viewer or as an Excel export, in detail or summary form. Load calls
' Init to set the filter defaults. Each activation rebuilds companyAddress from gblCompDet. The
' show button checks the company, then picks one of four routines from chkExcel and rbDetail. Both
' viewer routines go through GSTR1_Rdlc, which differs only in the stored procedure and report
' file it is given.
Namespace ELMEVEX
Partial Public Class FormGSTR1
    Inherits System.Windows.Forms.Form

    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Parts are joined with commas, and Pincode with a hyphen, with no check for blanks, so an
        ' empty Addr2 gives two commas in a row.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & "," & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    ''' <summary>
    ''' Starting state: both dates on gDate, no customer or bill, dates filtered, the user's company.
    ''' </summary>
    Private Sub Init()
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        txtCustomer.Text = ""
        txtCustomer.Tag = ""
        txtInvoiceNo.Text = ""
        txtInvoiceNo.Tag = ""
        ' Index 0 is the combo's first entry.
        ComboBoxDateType.SelectedIndex = 0
        chkExcel.Visible = True
        ChkFromDate.Checked = True
        txtCustomer.Focus()
        txtCompany.Text = Trim(gblCompDet.Company)
        ' Val turns a blank or non-numeric CompanyId into 0.
        txtCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click

        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If

        ' Excel versus viewer is chosen first, then detail versus summary. rbDetail unchecked
        ' always means summary.
        If chkExcel.Checked = True Then
            If rbDetail.Checked Then
                Excel_GSTR1_Report()
            Else
                Excel_GSTR1_Report_Summary()
            End If
        Else
            If rbDetail.Checked Then
                GSTR1_Report()
            Else
                GSTR1_Report_Summary()
            End If
        End If


    End Sub

    Private Sub GSTR1_Report()
        GSTR1_Rdlc("USP_GSTR1_Report", "GSTR1_Summary.rdlc")
    End Sub

    Private Sub GSTR1_Report_Summary()
        GSTR1_Rdlc("USP_GSTR1_Report_Summary", "GSTR1_Report_Summary.rdlc")
    End Sub

    ''' <summary>
    ''' Runs ProcName with the filter of the Excel exports (company, customer, bill, dates,
    ''' cancelled or not) and shows its rows in the RDLC viewer, with the number of invoices, their
    ''' total value and the number of recipients as parameters. A bill's Net_Amount repeats on each
    ''' of its rows, so it is counted once.
    ''' </summary>
    Private Sub GSTR1_Rdlc(ByVal ProcName As String, ByVal RdlcName As String)
        Try
            Dim objService As New WovenServ.WovenService
            Dim DbParameter As New WovenServ.SqlParameter
            ' The company filter comes from gblCompDet, not from txtCompany.Tag, so the text box
            ' only has to be non-blank.
            Dim StrCondition As String = " and SBH.Company_Id =" & Val(gblCompDet.CompanyId).ToString
            ' Val of an empty Tag is 0, so a cleared customer or bill adds no filter.
            If Val(txtCustomer.Tag) <> 0 Then StrCondition = StrCondition & " and SBH.Customer_Id=" & Val(txtCustomer.Tag).ToString
            If Val(txtInvoiceNo.Tag) <> 0 Then StrCondition = StrCondition & " and SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString
            If ChkFromDate.Checked = True Then
                ' Style 112 renders the bill date as yyyymmdd text. This drops the time, so both
                ' end days match in full, provided DtToYMD gives the same form.
                StrCondition = StrCondition & " and Convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            End If
            ' Only cancelled or only live bills are shown, never both together.
            If CheckBox1.Checked = True Then
                StrCondition = StrCondition & " And sbh.Cancellation='Y'"
            Else
                StrCondition = StrCondition & " And sbh.Cancellation='N'"
            End If
            DbParameter.ParameterName = "@Strcon"
            DbParameter.DbType = WovenServ.DbType.String
            DbParameter.Value = StrCondition
            Application.DoEvents()
            ' The whole WHERE fragment goes to the procedure as the single string parameter
            ' @Strcon.
            Dim DS_SalesBill As DataSet = GetDataSet(objService.FillDatasetFromProcedure(ProcName, New WovenServ.SqlParameter() {DbParameter}).OuterXml, "")
            Application.DoEvents()
            If DS_SalesBill Is Nothing OrElse DS_SalesBill.Tables.Count = 0 OrElse DS_SalesBill.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            ' ToTable(True, …) keeps distinct values, so a customer with many rows counts once.
            Dim NoofCus As Long = DS_SalesBill.Tables(0).DefaultView.ToTable(True, "Customer_Name").Rows.Count
            Dim Bills As DataTable = DS_SalesBill.Tables(0).DefaultView.ToTable(True, "Sales_Bill_Id")
            Dim NoofInv As Long = Bills.Rows.Count
            Dim totInvValue As Double = 0.0
            For Each Bill As DataRow In Bills.Rows
                ' Only the first matching row's Net_Amount is added. For example, bill 5 with
                ' three rows of 1000 each adds 1000, not 3000. The id is quoted, so it is compared
                ' as text.
                totInvValue += Val(DS_SalesBill.Tables(0).Select("Sales_Bill_Id='" & Bill("Sales_Bill_Id").ToString & "'")(0)("Net_Amount"))
            Next

            Dim rptDoc As New frmRDLCReportViewer
            ' The report file is looked up in the RDLC folder beside the executable.
            rptDoc.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\" & RdlcName
            Dim param1 As New Microsoft.Reporting.WinForms.ReportParameter
            param1.Name = "NoofInv"
            param1.Values.Add(NoofInv)
            Dim param2 As New Microsoft.Reporting.WinForms.ReportParameter
            param2.Name = "TotalAmt"
            param2.Values.Add(totInvValue)
            Dim param3 As New Microsoft.Reporting.WinForms.ReportParameter
            param3.Name = "NoofCus"
            param3.Values.Add(NoofCus)
            ' The data source name must match the dataset name inside the report file, for example
            ' GSTR1_DS_USP_GSTR1_Report.
            rptDoc.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("GSTR1_DS_" & ProcName, DS_SalesBill.Tables(0)))
            ' The report must declare NoofInv, TotalAmt and NoofCus, or SetParameters throws and
            ' the catch shows the message.
            rptDoc.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {param1, param2, param3})
            rptDoc.ShowInTaskbar = True
            rptDoc.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptDoc.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rptDoc.ReportViewer1.ZoomPercent = 100
            rptDoc.ReportViewer1.RefreshReport()
            rptDoc.Show()
        Catch ex As Exception
            ' Any service, data or report error ends the run with only its message shown.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
