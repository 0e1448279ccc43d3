' Two report routines on this form follow the same path through the web service, each ending in a
' new report viewer window. First they fetch the company header, which sets the form-level
' companyAddress. Next they run a report procedure with the form's filters and turn the returned
' XML into a DataSet with GetDataSet. Finally they bind the first table to an RDLC file and pass
' four text parameters. An empty result at either fetch shows "Records Not Found" and stops, and
' any exception is shown as a message box instead of being rethrown.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms
Imports System.Xml
Namespace ELMEVEX
Partial Public Class FormInvReportBillWise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the customer statement of account; it needs a selected customer, and the Summary
    ''' radio button picks between the summary and detail procedures.
    ''' </summary>
    Private Function CustomerStatementAccount()

        Dim strXML As String
        Dim Dsdata As DataSet
        Dim objWoven As WovenServ.WovenService
        Dim oDbParam() As WovenServ.SqlParameter
        Dim xmlDocument As XmlDocument
        Dim sdt As String
        Try
            Dim sqlParam As WovenServ.SqlParameter
            xmlDocument = New XmlDocument
            objWoven = New WovenServ.WovenService
            Dsdata = New DataSet
            ' The customer id lives in TextBoxCustomer.Tag, not in the text; a Tag that Val reads
            ' as 0 counts as no customer, so the user is prompted and the textbox is focused
            ' before any service call.
            If Val(TextBoxCustomer.Tag) = 0 Then
                MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                TextBoxCustomer.Focus()
                Exit Function

            End If


            Dim sqlcustomer_Id As WovenServ.SqlParameter
            Dim sqlReportType As WovenServ.SqlParameter
            Dim sqlFromDt As WovenServ.SqlParameter
            Dim sqlToDt As WovenServ.SqlParameter
            Dim SqlcompId As WovenServ.SqlParameter
            Dim sqlbrId As WovenServ.SqlParameter
            sqlcustomer_Id = New WovenServ.SqlParameter
            sqlParam = New WovenServ.SqlParameter
            sqlReportType = New WovenServ.SqlParameter
            sqlFromDt = New WovenServ.SqlParameter
            sqlToDt = New WovenServ.SqlParameter
            SqlcompId = New WovenServ.SqlParameter
            sqlbrId = New WovenServ.SqlParameter
            Dim Ds As New DataSet
            sqlParam.ParameterName = "@Company_Id"
            sqlParam.DbType = WovenServ.DbType.Int64
            sqlParam.Value = Val(TextBoxCompany.Tag)
            ' The header procedure takes only @Company_Id, read from TextBoxCompany.Tag the same
            ' way the customer id is read.
            oDbParam = {sqlParam}
            strXML = objWoven.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", oDbParam).OuterXml
            Ds = GetDataSet(strXML, "")
            ' The three checks run in order (no DataSet, no tables, no rows) so the Rows(0) read
            ' below can't fail on an empty result.
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            Else

                ' Fields are trimmed and joined as "Address1,Address2,City - Zip", e.g. "Lane 1",
                ' "Block B", "Town", "100" gives "Lane 1,Block B,Town - 100"; an empty Address2
                ' leaves a double comma.
                companyAddress = Trim(Ds.Tables(0).Rows(0).Item("Address1").ToString()) + "," + Trim(Ds.Tables(0).Rows(0).Item("Address2").ToString()) + "," + Trim(Ds.Tables(0).Rows(0).Item("City").ToString()) + " - " + Trim(Ds.Tables(0).Rows(0).Item("Zip_Code").ToString())

            End If
            sqlcustomer_Id.ParameterName = "@Customer_Id"
            sqlcustomer_Id.DbType = WovenServ.DbType.Int64
            sqlcustomer_Id.Value = Val(TextBoxCustomer.Tag)
            sqlReportType.ParameterName = "@Type"
            sqlReportType.DbType = WovenServ.DbType.String
            sqlReportType.Value = Trim(ReportType)

            sqlFromDt.ParameterName = "@FromDt"
            sqlFromDt.DbType = WovenServ.DbType.String
            ' Both picker dates go through DtToYMD and are sent as trimmed strings with a String
            ' DbType, so the procedures receive text, not date values.
            sqlFromDt.Value = Trim(DtToYMD(DateTimePickerFromDate.Value))

            sqlToDt.ParameterName = "@ToDt"
            sqlToDt.DbType = WovenServ.DbType.String
            sqlToDt.Value = Trim(DtToYMD(DateTimePickerToDate.Value))
            SqlcompId.ParameterName = "@CompanyId"
            SqlcompId.DbType = WovenServ.DbType.Int64
            ' Company and branch come from gblCompId and gblBranchId, not from TextBoxCompany;
            ' note this parameter is named @CompanyId while the header call uses @Company_Id, and
            ' each must match its own procedure.
            SqlcompId.Value = Val(gblCompId)

            sqlbrId.ParameterName = "@BranchId"
            sqlbrId.DbType = WovenServ.DbType.Int64
            sqlbrId.Value = Val(gblBranchId)

            ' The same six-parameter array is sent to whichever procedure is chosen below, so both
            ' procedures must accept all six names.
            oDbParam = {sqlcustomer_Id, sqlReportType, sqlFromDt, sqlToDt, SqlcompId, sqlbrId}
            ' Both branches render with one RDLC file and one data source name, so the detail
            ' procedure's first table must carry the columns that report expects.
            If RbtSummary.Checked = True Then
                strXML = objWoven.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report", oDbParam).OuterXml
            Else
                strXML = objWoven.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report_Dtl", oDbParam).OuterXml
            End If
            Dsdata = GetDataSet(strXML, "")
            If DsData Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf DsData.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf DsData.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            Else
                Dim FrmView As New frmRDLCReportViewer
                ' The report file is looked up under an RDLC folder beside the running executable.
                FrmView.ReportViewer1.LocalReport.ReportPath = (Application.StartupPath & "\RDLC\StatementOfAccountForTheCustomerReport.rdlc")
                Dim rp3 As New ReportParameter
                rp3.Name = "CompanyName"
                rp3.Values.Add(Trim(gblCompDet.Company))
                Dim rp5 As New ReportParameter
                rp5.Name = "CompanyAddress"
                rp5.Values.Add(Trim(companyAddress))
                Dim rp6 As New ReportParameter
                rp6.Name = "ReportHeading"
                rp6.Values.Add("Statement of Account For The Customer : " + Trim(TextBoxCustomer.Text))
                Dim rp7 As New ReportParameter
                rp7.Name = "date"
                ' When ComboBoxDateType index 1 is selected, the end of the range is the from date
                ' again, so the text reads " Between  X  and  X" for a single date X.
                rp7.Values.Add(" Between  " + Trim(DateTimePickerFromDate.Text) + "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
                Dim reportParam As New List(Of ReportParameter)()
                reportParam.Add(rp3)
                reportParam.Add(rp5)
                reportParam.Add(rp6)
                reportParam.Add(rp7)
                ' The data source name must equal the dataset name defined inside the RDLC; only
                ' Tables(0) is bound, and any further tables are ignored.
                FrmView.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("StatementOfAccount_For_TheCustomer_USP_StatementOfAccount_Customer_Report", Dsdata.Tables(0)))
                ' Every parameter name set here must be declared in the report, or SetParameters
                ' throws and the Catch below shows the message.
                FrmView.ReportViewer1.LocalReport.SetParameters(reportParam)
                FrmView.ShowInTaskbar = True
                FrmView.ReportViewer1.ZoomMode = ZoomMode.Percent
                FrmView.ReportViewer1.ZoomPercent = 100
                FrmView.ReportViewer1.RefreshReport()
                ' Show is non-modal and a new viewer is created on every call, so several reports
                ' can stay open at once.
                FrmView.Show()
            End If


        Catch ex As Exception
            ' Errors are reported only through a message box; the function then returns without a
            ' result.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the customer item details report; unlike the statement, a customer is optional and
    ''' all filtering is passed to the procedure as one condition string.
    ''' </summary>
    Private Function CustomerItemDetail()

        Dim strXML As String
        Dim Dsdata As DataSet
        Dim objWoven As WovenServ.WovenService
        Dim oDbParam() As WovenServ.SqlParameter
        Dim xmlDocument As XmlDocument
        Dim sdt As String
        Try
            Dim SqlStrCond As WovenServ.SqlParameter
            Dim sqlParam As WovenServ.SqlParameter
            xmlDocument = New XmlDocument
            objWoven = New WovenServ.WovenService
            Dsdata = New DataSet
            SqlStrCond = New WovenServ.SqlParameter
            sqlParam = New WovenServ.SqlParameter
            Dim Ds As New DataSet
            sqlParam.ParameterName = "@Company_Id"
            sqlParam.DbType = WovenServ.DbType.Int64
            sqlParam.Value = Val(TextBoxCompany.Tag)
            oDbParam = {sqlParam}
            strXML = objWoven.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", oDbParam).OuterXml
            Ds = GetDataSet(strXML, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            Else

                companyAddress = Trim(Ds.Tables(0).Rows(0).Item("Address1").ToString()) + "," + Trim(Ds.Tables(0).Rows(0).Item("Address2").ToString()) + "," + Trim(Ds.Tables(0).Rows(0).Item("City").ToString()) + " - " + Trim(Ds.Tables(0).Rows(0).Item("Zip_Code").ToString())

            End If
            SqlStrCond.ParameterName = "@StrCond"
            SqlStrCond.DbType = WovenServ.DbType.String
            ' Condition("CustomerItemDetails") returns the whole filter text, which goes to the
            ' procedure unchanged as the single @StrCond value.
            SqlStrCond.Value = Condition("CustomerItemDetails")
            oDbParam = {SqlStrCond}
            strXML = objWoven.FillDatasetFromProcedure("USP_CustomerItem_Details_Report", oDbParam).OuterXml
            Dsdata = GetDataSet(strXML, "")
            If DsData Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf DsData.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            ElseIf DsData.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            Else
                Dim FrmView As New frmRDLCReportViewer
                FrmView.ReportViewer1.LocalReport.ReportPath = (Application.StartupPath & "\RDLC\CustomerItemDetails.rdlc")
                Dim rp3 As New ReportParameter
                rp3.Name = "CompanyName"
                rp3.Values.Add(Trim(gblCompDet.Company))
                Dim rp5 As New ReportParameter
                rp5.Name = "CompanyAddress"
                rp5.Values.Add(Trim(companyAddress))
                Dim rp6 As New ReportParameter
                rp6.Name = "ReportHeading"
                ' Here the date range goes into the heading itself, with the same single-date rule
                ' for ComboBoxDateType index 1 as in the statement report.
                rp6.Values.Add("Customer Item Details Between  " + Trim(DateTimePickerFromDate.Text) + "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
                Dim rp7 As New ReportParameter
                rp7.Name = "CustomerName"
                ' With no customer selected the CustomerName parameter still gets a value, a
                ' single space, so all four parameters are always filled.
                If Val(TextBoxCustomer.Tag) = 0 Then
                    rp7.Values.Add(" ")
                Else
                    rp7.Values.Add(" For the Customer : " + Trim(TextBoxCustomer.Text))

                End If


                Dim reportParam As New List(Of ReportParameter)()
                reportParam.Add(rp3)
                reportParam.Add(rp5)
                reportParam.Add(rp6)
                reportParam.Add(rp7)
                ' This data source name must match the dataset named in CustomerItemDetails.rdlc;
                ' as above, only the first returned table is shown.
                FrmView.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("CustomerItemDetails_InvRaisedItems_Report_USP_CustomerItem_Details_Report", Dsdata.Tables(0)))
                FrmView.ReportViewer1.LocalReport.SetParameters(reportParam)
                FrmView.ShowInTaskbar = True
                FrmView.ReportViewer1.ZoomMode = ZoomMode.Percent
                FrmView.ReportViewer1.ZoomPercent = 100
                FrmView.ReportViewer1.RefreshReport()
                FrmView.Show()
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
End Namespace
