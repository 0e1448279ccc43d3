' Three report routines on the form share one pattern. Each first calls the web service's
' USP_COMPANY_Header_RdlcPrint procedure with the company id from TextBoxCompany.Tag and builds
' the shared companyAddress string from the first header row. Each then runs a report procedure,
' passing the filter string returned by Condition(...) as @StrCond, and turns the XML reply into a
' DataSet through GetDataSet. LoadCustomerItemDetail fills GridCusDtls and a total box, and
' customerwisebilldetails fills GrdCusWiseBilldtls and three summary boxes from a second result
' table. CustomerItemDetail sends the same item rows to an RDLC viewer window. Any exception is
' caught and shown in a message box.
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports BarcodeLib.Barcode.Linear
Imports System.Drawing.Imaging

Imports BusinessRefinery
Imports ADODB
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Web.UI.WebControls
Imports System.Globalization.CultureInfo
Imports System.Web.UI
Namespace ELMEVEX
Partial Public Class FormDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spread grid that customerwisebilldetails fills with one row per bill, addressing columns
    ''' through the Col* members such as ColInvNo and colGrossAmt.
    ''' </summary>
    Friend WithEvents GrdCusWiseBilldtls As AxFPSpreadADO.AxfpSpread

    ''' <summary>
    ''' Loads item details into GridCusDtls and writes the summed Amount into txtCusTotal. If either
    ''' service call yields no DataSet, no tables or no rows, it calls clearItemCusItemDetails,
    ''' shows "Records Not Found" and leaves before the grid is touched.
    ''' </summary>
    Private Function LoadCustomerItemDetail()
        Dim xmlstring As String
        Dim ParamArr() As ELMEVEX.WovenServ.SqlParameter
        Dim trno As String

        Try
            Dim xmldoc As New XmlDocument
            Dim serv As New ELMEVEX.WovenServ.WovenService
            Dim M_DataSet_ReportFormatCreation As New DataSet
            Dim SqlParameterCondStr As New ELMEVEX.WovenServ.SqlParameter
            Dim spCompId As New ELMEVEX.WovenServ.SqlParameter
            Dim cmpds As New DataSet

            spCompId.ParameterName = "@Company_Id"
            spCompId.DbType = ELMEVEX.WovenServ.DbType.Int64
            ' Val reads only a leading number, so a tag with no numeric text gives 0 for the
            ' company id.
            spCompId.Value = Val(TextBoxCompany.Tag)

            ParamArr = New ELMEVEX.WovenServ.SqlParameter() {spCompId}
            ' The service returns an XML node, and only its OuterXml text is passed on to
            ' GetDataSet.
            xmlstring = serv.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", ParamArr).OuterXml
            cmpds = GetDataSet(xmlstring, "")

            ' The three checks run in this order so that each later test reads Tables or Rows only
            ' after the earlier one has shown they exist.
            If cmpds Is Nothing Then
                MsgBox("Records Not Found")
                clearItemCusItemDetails()
                Exit Function
            ElseIf cmpds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemCusItemDetails()
                Exit Function
            ElseIf cmpds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemCusItemDetails()
                Exit Function
            Else
                ' Only the first header row is used, giving a string shaped like "A1,A2,City -
                ' Zip, TR No : Banner". A missing column raises an exception that the Catch below
                ' reports.
                companyAddress = Trim(cmpds.Tables(0).Rows(0).Item("Address1")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("Address2")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("City")) + " - " + Trim(cmpds.Tables(0).Rows(0).Item("Zip_Code")) + ", TR No : " + Trim(cmpds.Tables(0).Rows(0).Item("Banner"))
            End If

            SqlParameterCondStr.ParameterName = "@StrCond"
            SqlParameterCondStr.DbType = ELMEVEX.WovenServ.DbType.String
            ' The filter text is whatever Condition returns for the "CustomerItemDetails" key,
            ' sent as one string parameter.
            SqlParameterCondStr.Value = Condition("CustomerItemDetails")
            ParamArr = New ELMEVEX.WovenServ.SqlParameter() {SqlParameterCondStr}
            xmlstring = serv.FillDatasetFromProcedure("USP_CustomerItem_Details_Report", ParamArr).OuterXml
            M_DataSet_ReportFormatCreation = GetDataSet(xmlstring, "")

            If M_DataSet_ReportFormatCreation Is Nothing Then
                clearItemCusItemDetails()
                MsgBox("Records Not Found")
                Exit Function
            ElseIf M_DataSet_ReportFormatCreation.Tables.Count = 0 Then
                clearItemCusItemDetails()
                MsgBox("Records Not Found")
                Exit Function
            ElseIf M_DataSet_ReportFormatCreation.Tables(0).Rows.Count = 0 Then
                clearItemCusItemDetails()
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' The running total is reset so that amounts from an earlier load are not added again.
            ToTtl = Nothing
            With GridCusDtls
                ' The grid is sized to exactly the result's row count. Spread rows start at 1,
                ' which is why each data row intRow is written to grid row intRow + 1.
                .MaxRows = M_DataSet_ReportFormatCreation.Tables(0).Rows.Count

                For intRow = 0 To GridCusDtls.MaxRows - 1
                    .Row = intRow + 1

                    .Col = 1
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Branch_Name"))

                    .Col = 2
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Product_Details_Description"))

                    ' Columns are set out of order here, but each Text goes to the Col set just
                    ' before it. The final layout is 1 branch, 2 product, 3 UOM, 4 quantity, 5
                    ' amount.
                    .Col = 4
                    .Text = Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Quantity"))

                    .Col = 3
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("UOM_Description"))

                    .Col = 5
                    .Text = Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Amount"))

                    ' Amounts are summed as they are written. For example, rows of 100.5 and 200
                    ' leave ToTtl at 300.5.
                    ToTtl = ToTtl + Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Amount"))

                Next
            End With

            txtCusTotal.Text = Val(ToTtl)
            ' The total is re-parsed and shown with grouping and two decimals, so 300.5 becomes
            ' "300.50" and 1234.5 becomes "1,234.50".
            txtCusTotal.Text = String.Format("{0:#,##0.00}", Double.Parse(txtCusTotal.Text))
            ToTtl = Nothing
        Catch Excp As Exception
            ' A failure part-way through the loop leaves the rows already written in the grid.
            MsgBox(Excp.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads per-bill rows into GrdCusWiseBilldtls and the summary amounts into the three totals
    ''' boxes. The report procedure must return at least two tables: table 0 holds the bills and
    ''' table 1 holds the totals row. Empty results clear the grid through
    ''' clearCustomerWisebilldtls.
    ''' </summary>
    Private Function customerwisebilldetails()
        Dim xmlstring As String
        Dim ParamArr() As ELMEVEX.WovenServ.SqlParameter
        Dim trno As String

        Try
            Dim xmldoc As New XmlDocument
            Dim serv As New ELMEVEX.WovenServ.WovenService
            Dim M_DataSet_ReportFormatCreation As New DataSet
            Dim SqlParameterCondStr As New ELMEVEX.WovenServ.SqlParameter
            Dim spCompId As New ELMEVEX.WovenServ.SqlParameter
            Dim cmpds As New DataSet

            spCompId.ParameterName = "@Company_Id"
            spCompId.DbType = ELMEVEX.WovenServ.DbType.Int64
            spCompId.Value = Val(TextBoxCompany.Tag)

            ParamArr = New ELMEVEX.WovenServ.SqlParameter() {spCompId}
            xmlstring = serv.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", ParamArr).OuterXml
            cmpds = GetDataSet(xmlstring, "")

            If cmpds Is Nothing Then
                MsgBox("Records Not Found")
                clearCustomerWisebilldtls()
                Exit Function
            ElseIf cmpds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                clearCustomerWisebilldtls()
                Exit Function
            ElseIf cmpds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                clearCustomerWisebilldtls()
                Exit Function
            Else
                companyAddress = Trim(cmpds.Tables(0).Rows(0).Item("Address1")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("Address2")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("City")) + " - " + Trim(cmpds.Tables(0).Rows(0).Item("Zip_Code")) + ", TR No : " + Trim(cmpds.Tables(0).Rows(0).Item("Banner"))
            End If

            SqlParameterCondStr.ParameterName = "@StrCond"
            SqlParameterCondStr.DbType = ELMEVEX.WovenServ.DbType.String
            SqlParameterCondStr.Value = Condition("CustomerWiseBillDetails")
            ParamArr = New ELMEVEX.WovenServ.SqlParameter() {SqlParameterCondStr}
            xmlstring = serv.FillDatasetFromProcedure("USP_CustomerWiseBill_Details_Report", ParamArr).OuterXml
            M_DataSet_ReportFormatCreation = GetDataSet(xmlstring, "")

            If M_DataSet_ReportFormatCreation Is Nothing Then
                clearCustomerWisebilldtls()
                MsgBox("Records Not Found")
                Exit Function
            ElseIf M_DataSet_ReportFormatCreation.Tables.Count = 0 Then
                clearCustomerWisebilldtls()
                MsgBox("Records Not Found")
                Exit Function
            ElseIf M_DataSet_ReportFormatCreation.Tables(0).Rows.Count = 0 Then
                clearCustomerWisebilldtls()
                MsgBox("Records Not Found")
                Exit Function
            ElseIf M_DataSet_ReportFormatCreation.Tables.Count < 2 Then
                clearCustomerWisebilldtls()
                MsgBox("Records Not Found")
                Exit Function
            End If

            With GrdCusWiseBilldtls
                .MaxRows = M_DataSet_ReportFormatCreation.Tables(0).Rows.Count

                For intRow = 0 To GrdCusWiseBilldtls.MaxRows - 1
                    .Row = intRow + 1

                    .Col = ColInvNo
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Sales_Bill_No"))

                    .Col = ColInvDate
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Sales_Bill_Date"))

                    .Col = colcustomername
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Customer_Name"))

                    .Col = ColBranchName
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Branch_Name"))

                    .Col = colGrossAmt
                    ' In this format the commas only turn grouping on, and the group sizes come
                    ' from the current culture. Under three-digit grouping, 1234567.5 shows as
                    ' "1,234,567.50".
                    .Text = (Format(Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Total_Amount")), "#,##,##,##,##,##0.00"))
                    .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    ' The tax column depends on the customer's state. When the company's StateCode
                    ' equals the row's StateId (for example, 33 and 33), TaxAmount is shown; any
                    ' other StateId shows IGSTTaxAmount.
                    If gblCompDet.StateCode = Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("StateId")) Then
                        .Col = COlTaxAmount
                        .Text = (Format(Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("TaxAmount")), "#,##,##,##,##,##0.00"))
                        .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    Else
                        .Col = COlTaxAmount
                        .Text = (Format(Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("IGSTTaxAmount")), "#,##,##,##,##,##0.00"))
                        .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    End If

                    .Col = COlNetAmount
                    .Text = Format(Val(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Net_Amount")), "#,##,##,##,##,##0.00")
                    .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = colpono
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("Order_Reference_No"))
                    .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Col = colpreparedby
                    .Text = Trim(M_DataSet_ReportFormatCreation.Tables(0).Rows(intRow).Item("preparedby"))
                    .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                Next
            End With

            ' The summary boxes come from the first row of table 1. The tax box always reads that
            ' row's TaxAmount column, whatever column each grid row used.
            TextBoxGrossAmount.Text = Format(Val(M_DataSet_ReportFormatCreation.Tables(1).Rows(0).Item("Total_Amount")), "#,##,##,##,##,##0.00")
            TextBoxTaxAmount.Text = (Format(Val(M_DataSet_ReportFormatCreation.Tables(1).Rows(0).Item("TaxAmount")), "#,##,##,##,##,##0.00"))
            TextBoxNetAmount.Text = (Format(Val(M_DataSet_ReportFormatCreation.Tables(1).Rows(0).Item("Net_Amount")), "#,##,##,##,##,##0.00"))

        Catch Excp As Exception
            MsgBox(Excp.Message)
        End Try
    End Function

    ''' <summary>
    ''' Produces the customer item report as an RDLC window from the same procedure used by
    ''' LoadCustomerItemDetail. On empty results it only shows the message and clears nothing. Its
    ''' address line ends with the TNGST value instead of Banner.
    ''' </summary>
    Private Function CustomerItemDetail()
        Dim xmlstring As String
        Dim ParamArr() As ELMEVEX.WovenServ.SqlParameter
        Dim trno As String

        Try
            Dim xmldoc As New XmlDocument
            Dim serv As New ELMEVEX.WovenServ.WovenService
            Dim M_DataSet_ReportFormatCreation As New DataSet
            Dim SqlParameterCondStr As New ELMEVEX.WovenServ.SqlParameter
            Dim spCompId As New ELMEVEX.WovenServ.SqlParameter
            Dim cmpds As New DataSet

            spCompId.ParameterName = "@Company_Id"
            spCompId.DbType = ELMEVEX.WovenServ.DbType.Int64
            spCompId.Value = Val(TextBoxCompany.Tag)

            ParamArr = New ELMEVEX.WovenServ.SqlParameter() {spCompId}
            xmlstring = serv.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", ParamArr).OuterXml
            cmpds = GetDataSet(xmlstring, "")

            If cmpds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf cmpds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf cmpds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                ' This address variant ends in ", GSTIN : " followed by the trimmed TNGST column.
                companyAddress = Trim(cmpds.Tables(0).Rows(0).Item("Address1")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("Address2")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("City")) + " - " + Trim(cmpds.Tables(0).Rows(0).Item("Zip_Code")) + ", GSTIN : " + Trim(cmpds.Tables(0).Rows(0).Item("TNGST"))
            End If

            SqlParameterCondStr.ParameterName = "@StrCond"
            SqlParameterCondStr.DbType = ELMEVEX.WovenServ.DbType.String
            SqlParameterCondStr.Value = Condition("CustomerItemDetails")
            ParamArr = New ELMEVEX.WovenServ.SqlParameter() {SqlParameterCondStr}
            xmlstring = serv.FillDatasetFromProcedure("USP_CustomerItem_Details_Report", ParamArr).OuterXml
            M_DataSet_ReportFormatCreation = GetDataSet(xmlstring, "")

            If M_DataSet_ReportFormatCreation Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf M_DataSet_ReportFormatCreation.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf M_DataSet_ReportFormatCreation.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim frmRDLCRptvwr As New frmRDLCReportViewer
            ' The report definition is loaded from an RDLC folder beside the running executable,
            ' so the file must ship there.
            Dim Rptfrts As String = Application.StartupPath + "\RDLC\CustomerItemDetails.rdlc"

            frmRDLCRptvwr.ReportViewer1.LocalReport.ReportPath = Rptfrts

            Dim rCompanyName As New Microsoft.Reporting.WinForms.ReportParameter
            rCompanyName.Name = "CompanyName"
            rCompanyName.Values.Add(Trim(gblCompDet.Company))

            Dim rCompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter
            rCompanyAddress.Name = "CompanyAddress"
            rCompanyAddress.Values.Add(Trim(companyAddress))

            Dim rReportHeading As New Microsoft.Reporting.WinForms.ReportParameter
            rReportHeading.Name = "ReportHeading"
            ' When ComboBoxDateType index 1 is selected, both ends of the heading use the
            ' from-date, so a single-day report reads "Between D and D".
            rReportHeading.Values.Add("Customer Item Details Between  " + Trim(DateTimePickerFromDate.Text) + "  and  " & (IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text))))

            Dim rCustomerName As New Microsoft.Reporting.WinForms.ReportParameter
            rCustomerName.Name = "CustomerName"
            ' A tag value of 0 means no customer is chosen, and the parameter gets a single space
            ' instead of a customer line.
            If Val(TextBoxCustomer.Tag) = 0 Then
                rCustomerName.Values.Add(" ")
            Else
                rCustomerName.Values.Add(" For the Customer : " + Trim(TextBoxCustomer.Text))
            End If

            Dim reportParameterCollection As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            reportParameterCollection.Add(rCompanyName)
            reportParameterCollection.Add(rCompanyAddress)
            reportParameterCollection.Add(rReportHeading)
            reportParameterCollection.Add(rCustomerName)

            ' This data source name must match the dataset name inside CustomerItemDetails.rdlc,
            ' or the report cannot bind its rows.
            frmRDLCRptvwr.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("CustomerItemDetails_InvRaisedItems_Report_USP_CustomerItem_Details_Report", M_DataSet_ReportFormatCreation.Tables(0)))

            ' The four parameter names must match those declared in the RDLC file. A mismatch
            ' throws here and is reported by the Catch below.
            frmRDLCRptvwr.ReportViewer1.LocalReport.SetParameters(reportParameterCollection)
            frmRDLCRptvwr.ShowInTaskbar = True
            frmRDLCRptvwr.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage
            frmRDLCRptvwr.ReportViewer1.ZoomPercent = 100
            frmRDLCRptvwr.ReportViewer1.RefreshReport()
            ' Show is non-modal, so this method returns at once while the viewer window stays open
            ' on its own.
            frmRDLCRptvwr.Show()

        Catch Excp As Exception
            ' Errors from loading or binding the report surface here, before the viewer is shown.
            MsgBox(Excp.Message)
        End Try
    End Function

End Class
End Namespace
