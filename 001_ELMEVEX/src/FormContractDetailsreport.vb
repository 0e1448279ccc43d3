' Lists the company's contracts for a date range, for one customer or for all, and prints them.
' Load calls Init, which resets both pickers to gDate and clears the customer and DsReport. Show
' checks the date order, then LoadReport runs the procedure and keeps the result in DsReport, the
' state that the grid, the Print button and PrintReport share. Print loads first when nothing is
' loaded, and prints only if that load left rows. The customer box holds a name in Text and the
' picked id in Tag; emptying the box clears Tag, so the id sent becomes 0.
Namespace ELMEVEX
''' <summary>
''' Contract Details Report (Report > Contract Details Report, Tag R): the active contracts of the company (of one
''' customer when one is picked through the ledger help) that run on some day between two dates, with the days left to
''' their end (USP_Contract_Details_Report); Print hands the same rows to the RDLC viewer.
''' </summary>
Public Class FormContractDetailsreport
    ''' <summary>
    ''' The procedure name is also part of the RDLC data source name built in PrintReport, so the
    ''' report definition must use that same name.
    ''' </summary>
    Const ProcName As String = "USP_Contract_Details_Report"
    ''' <summary>
    ''' Nothing here means no rows are loaded. LoadReport sets it, and the Print button and
    ''' PrintReport read it.
    ''' </summary>
    Dim DsReport As DataSet

    Private Sub Init()
        DateTimePickerFromDate.Value = CDate(gDate)
        DateTimePickerToDate.Value = CDate(gDate)
        TextBoxCustomer.Text = ""
        ' An empty Tag gives Val("") = 0, which LoadReport sends as the customer id.
        TextBoxCustomer.Tag = ""
        GrdDtls.DataSource = Nothing
        DsReport = Nothing
    End Sub

    Private Sub Customer_Help()
        Try
            ' The typed text seeds the ledger search. The appended filter keeps the search to
            ' active customers of this company or common ones.
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y' and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)")
            If Help.Ret = True Then
                TextBoxCustomer.Text = Trim(Help.Customer_Name)
                TextBoxCustomer.Tag = Val(Help.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Fills the grid from ProcName for the customer (0: all), dates and company; no rows shows "Records Not Found".</summary>
    Private Sub LoadReport()
        Try
            Dim Params() As WovenServ.SqlParameter = {
                New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomer.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
                New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date},
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)}}
            ' The service returns an XML node. Its OuterXml is turned back into a DataSet.
            DsReport = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure(ProcName, Params).OuterXml, "")
            If DsReport Is Nothing OrElse DsReport.Tables.Count = 0 OrElse DsReport.Tables(0).Rows.Count = 0 Then
                ' Dropping an empty result keeps Print from printing rows from an earlier load.
                DsReport = Nothing
                GrdDtls.DataSource = Nothing
                MsgBox("Records Not Found")
                Exit Sub
            End If
            GrdDtls.DataSource = DsReport.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Hands the rows shown to the RDLC viewer with the company and the heading.</summary>
    Private Sub PrintReport()
        Try
            Dim frmRDLCReport As New frmRDLCReportViewer
            ' The report file is StartupPath\RDLC\<form Name>.rdlc, so renaming the form means
            ' renaming the file.
            frmRDLCReport.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\" & Name & ".rdlc"
            Dim listParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            listParam.Add(Param("CompanyName", Trim(gblCompDet.Company)))
            ' With caption "Contract Details Report" and customer "ABC" this reads "Contract
            ' Details Report ABC Between <from text> and <to text>". With no customer, Trim drops
            ' the trailing space. The dates are the pickers' display text.
            listParam.Add(Param("ReportHeading", Trim(Text & " " & TextBoxCustomer.Text) & " Between " & DateTimePickerFromDate.Text & " and " & DateTimePickerToDate.Text))
            ' The name is the form's Name & "DS_" & ProcName, and it must match the dataset name
            ' inside the .rdlc file.
            frmRDLCReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(Name & "DS_" & ProcName, DsReport.Tables(0)))
            frmRDLCReport.ReportViewer1.LocalReport.SetParameters(listParam)
            frmRDLCReport.ShowInTaskbar = True
            frmRDLCReport.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmRDLCReport.ReportViewer1.RefreshReport()
            frmRDLCReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function Param(ByVal ParamName As String, ByVal Value As String) As Microsoft.Reporting.WinForms.ReportParameter
        ' Each report parameter built here carries exactly one value.
        Param = New Microsoft.Reporting.WinForms.ReportParameter With {.Name = ParamName}
        Param.Values.Add(Value)
    End Function

    Private Sub FormContractDetailsreport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub ButtonShowReport_Click(sender As Object, e As EventArgs) Handles ButtonShowReport.Click
        ' Only the date parts are compared, so equal From and To dates pass and cover a single
        ' day.
        If DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerFromDate.Focus()
        Else
            LoadReport()
        End If
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' If nothing has been loaded, Show runs first, including its date check. If that finds no
        ' rows or fails, DsReport stays Nothing and the next line prints nothing.
        If DsReport Is Nothing Then ButtonShowReport.PerformClick()
        If DsReport IsNot Nothing Then PrintReport()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxCustomer_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then Call Customer_Help()
    End Sub

    ''' <summary>An emptied box drops its customer id: all customers.</summary>
    Private Sub TextBoxCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If Trim(TextBoxCustomer.Text) = "" Then TextBoxCustomer.Tag = ""
    End Sub

    Private Sub LabelCustomer_Click(sender As Object, e As EventArgs) Handles LabelCustomer.Click
        Call Customer_Help()
    End Sub

    Private Sub FormContractDetailsreport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        modCommon.Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormContractDetailsreport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
