' Builds two views of sales data for the selected company: an RDLC sales register shown in its own
' viewer window, and a bill-wise item listing written into the GridDetails spreadsheet grid. Both
' first load the company header through a WovenService stored-procedure call, then run a filtered
' query whose condition string comes from Condition, and stop with "Records Not Found" when the
' returned XML yields no dataset, no table or no rows. The register also reads optional
' extra-value columns, turns their column names into report labels through DecodeInternalField,
' and merges their amounts into the main report rows before binding. Both methods overwrite the
' shared companyAddress field.
Imports System.Xml
Imports ELMEVEX.WovenServ

Namespace ELMEVEX
Partial Public Class FormInvReportBillWise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spread grid that Invoice_wise_format fills; a cell is addressed by setting Row and Col
    ''' first, and the Text or CellTag written next goes to that cell.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread

    'Rdlc
#Region "Rdlc"

    ''' <summary>
    ''' Runs three queries in order (company header, sales register rows, extra values), then builds
    ''' the report parameters and opens a non-modal viewer. Every early exit shows a message box and
    ''' returns without a value, and any exception is reported through the final Catch, so no viewer
    ''' opens on failure.
    ''' </summary>
    Private Function SalesRegister()
        Try

            Dim xmldata As String
            Dim doc As New XmlDocument
            Dim objService As New WovenService
            Dim param(3) As SqlParameter
            Dim ds As New DataSet
            Dim PFar, VF, TF, TFV As New SqlParameter
            Dim PrmCompanyId As New SqlParameter
            PrmCompanyId.ParameterName = "@Company_Id"
            PrmCompanyId.DbType = DbType.Int64
            ' Val turns an empty or non-numeric Tag into 0, so the procedure is still called when
            ' no company is chosen and the row checks below decide the outcome.
            PrmCompanyId.Value = Val(TextBoxCompany.Tag)
            param = {PrmCompanyId}
            xmldata = objService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            Dim dts As New DataSet
            dts = GetDataSet(xmldata)
            If dts Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf dts.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf dts.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                ' Produces "Address1,Address2,City - Zip_Code" from the first header row. Empty
                ' parts still leave their separators, so a blank Address2 gives "Street,,City -
                ' 600001".
                companyAddress = Trim(dts.Tables(0).Rows(0)("Address1").ToString()) & "," & Trim(dts.Tables(0).Rows(0)("Address2").ToString()) & "," & Trim(dts.Tables(0).Rows(0)("City").ToString()) & " - " & Trim(dts.Tables(0).Rows(0)("Zip_Code").ToString())
            End If

            PFar.ParameterName = "@Strcond"
            PFar.DbType = DbType.String
            ' The filter text is built by Condition for the "SalesRegister" mode and passed whole
            ' to the procedure as @Strcond.
            PFar.Value = Condition("SalesRegister")
            VF.ParameterName = "@VatPer1"
            VF.DbType = DbType.Double
            VF.Value = TAX1

            TF.ParameterName = "@VatPer2"
            TF.DbType = DbType.Double
            TF.Value = TAX2

            TFV.ParameterName = "@Company_Id"
            TFV.DbType = DbType.String
            TFV.Value = Val(TextBoxCompany.Tag)

            ' Replaces the single-parameter array used for the header call; the procedure receives
            ' these four parameters by name.
            param = New SqlParameter(3) {PFar, VF, TF, TFV}
            xmldata = objService.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", param).OuterXml

            ds = GetDataSet(xmldata)
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim FT As New DataSet
            Try
                ' A failure here is swallowed on purpose: FT then stays an empty DataSet with no
                ' tables, and every extra-value label below falls back to a blank.
                xmldata = objService.ExecuteQuery("Select * from TempSalesOther_Fn").OuterXml
                FT = GetDataSet(xmldata)
            Catch ex As Exception
            End Try

            Dim viewer As New frmRDLCReportViewer()
            Dim ReportPath As String = Application.StartupPath & "\RDLC\SalesRegister.rdlc"
            viewer.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim PCompname As New Microsoft.Reporting.WinForms.ReportParameter()
            PCompname.Name = "CompanyName"
            PCompname.Values.Add(Trim(dts.Tables(0).Rows(0)("Company_Name")))
            Dim PAdr As New Microsoft.Reporting.WinForms.ReportParameter()
            PAdr.Name = "CompanyAddress"
            PAdr.Values.Add(Trim(companyAddress))
            Dim PReportHeading As New Microsoft.Reporting.WinForms.ReportParameter()
            PReportHeading.Name = "ReportHeading"
            ' Heading example: pay mode "Cash", dates 01/04 and 30/04 gives "(Cash)  Sales Report
            ' Between  01/04  and  30/04". With "Both" the prefix is dropped, and when
            ' ComboBoxDateType index 1 is selected the from-date is printed as both ends.
            PReportHeading.Values.Add(IIf(ComboBoxPayMode.SelectedItem = "Both", "", "(" & ComboBoxPayMode.SelectedItem & ") ") & " Sales Report Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(Me.ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Dim PCstname As New Microsoft.Reporting.WinForms.ReportParameter()
            PCstname.Name = "CustomerName"
            ' A Tag of 0 means no customer is selected, so a single space is sent instead of the
            ' customer line.
            If Val(TextBoxCustomer.Tag) = 0 Then PCstname.Values.Add(" ") Else PCstname.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            Dim PTAX1 As New Microsoft.Reporting.WinForms.ReportParameter()
            PTAX1.Name = "TAX1"
            PTAX1.Values.Add(TAX1)
            Dim PTAX2 As New Microsoft.Reporting.WinForms.ReportParameter()
            PTAX2.Name = "TAX2"
            PTAX2.Values.Add(TAX2)

            Dim PTEL1 As New Microsoft.Reporting.WinForms.ReportParameter()
            PTEL1.Name = "Label1"

            Dim PTEL2 As New Microsoft.Reporting.WinForms.ReportParameter()
            PTEL2.Name = "Label2"

            Dim PTEL3 As New Microsoft.Reporting.WinForms.ReportParameter()
            PTEL3.Name = "Label3"

            Dim PTEL4 As New Microsoft.Reporting.WinForms.ReportParameter()
            PTEL4.Name = "Label4"
            Dim ProFi As New Microsoft.Reporting.WinForms.ReportParameter()
            ProFi.Name = "Profit"
            ' The report receives the flag as "Y" or "N" text, not as a Boolean.
            If ChkWithProfit.Checked Then ProFi.Values.Add("Y") Else ProFi.Values.Add("N")
            If FT IsNot Nothing Then
                If FT.Tables.Count > 0 Then
                    If FT.Tables(0).Rows.Count > 0 Then
                        ' Column 0 of the extra-value table is Sales_Bill_Id; columns 1 to 4
                        ' supply up to four label names. For example, three columns fill Label1
                        ' and Label2 from columns 1 and 2 and blank the rest. Each label parameter
                        ' gets exactly one value on every branch.
                        Select Case Val(FT.Tables(0).Columns.Count)
                            Case 2
                                PTEL1.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(1).ColumnName)))
                                PTEL2.Values.Add(" ")
                                PTEL3.Values.Add(" ")
                                PTEL4.Values.Add(" ")
                            Case 3
                                PTEL1.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(1).ColumnName)))
                                PTEL2.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(2).ColumnName)))
                                PTEL3.Values.Add(" ")
                                PTEL4.Values.Add(" ")
                            Case 4
                                PTEL1.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(1).ColumnName)))
                                PTEL2.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(2).ColumnName)))
                                PTEL3.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(3).ColumnName)))
                                PTEL4.Values.Add(" ")

                            Case 5

                                PTEL1.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(1).ColumnName)))
                                PTEL2.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(2).ColumnName)))
                                PTEL3.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(3).ColumnName)))
                                PTEL4.Values.Add(DecodeInternalField(Trim(FT.Tables(0).Columns(4).ColumnName)))
                            ' Only reached with six or more columns, which blanks all four labels;
                            ' a table with only the id column matches no case and leaves the
                            ' labels without values.
                            Case Is > 4
                                PTEL1.Values.Add(" ")
                                PTEL2.Values.Add(" ")
                                PTEL3.Values.Add(" ")
                                PTEL4.Values.Add(" ")
                        End Select
                    Else
                        ' Each fallback below likewise gives all four labels a single blank value.
                        PTEL1.Values.Add(" ")
                        PTEL2.Values.Add(" ")
                        PTEL3.Values.Add(" ")
                        PTEL4.Values.Add(" ")
                    End If
                Else
                    PTEL1.Values.Add(" ")
                    PTEL2.Values.Add(" ")
                    PTEL3.Values.Add(" ")
                    PTEL4.Values.Add(" ")
                End If
            Else
                PTEL1.Values.Add(" ")
                PTEL2.Values.Add(" ")
                PTEL3.Values.Add(" ")
                PTEL4.Values.Add(" ")
            End If

            If FT IsNot Nothing Then
                If Not FT.Tables.Count = 0 Then

                    ' Copies each extra-value row into the matching main report row, so the report
                    ' reads these amounts from the Value1 to Value4 columns of ds.
                    For ii As Integer = 0 To FT.Tables(0).Rows.Count - 1
                        Dim drsup As DataRow = FT.Tables(0).Rows(ii)
                        Dim Vamt1, Vamt2, Vamt3, Vamt4 As Double
                        Vamt1 = 0
                        Vamt2 = 0
                        Vamt3 = 0
                        Vamt4 = 0
                        Dim TemP As DataRow
                        Dim temp1() As DataRow
                        Dim pfv As Integer
                        ' Sales_Bill_Id is converted to Integer here, so a null or non-numeric id
                        ' throws and ends in the outer Catch.
                        pfv = FT.Tables(0).Rows(ii)("Sales_Bill_Id")
                        ' Filters ds by bill id as text. Only the first match is updated, and a
                        ' bill with no match in ds makes temp1(0) throw, which the outer Catch
                        ' reports and no viewer opens.
                        temp1 = ds.Tables(0).Select("Sales_Bill_Id='" & pfv.ToString & "'")
                        TemP = temp1(0)
                        Select Case FT.Tables(0).Columns.Count
                            Case 2
                                ' With a single value column, Value1 is always overwritten. The
                                ' wider cases below only fill a ValueN that is currently 0, so a
                                ' non-zero amount already in ds wins.
                                Vamt1 = drsup(1)
                                TemP("Value1") = Vamt1.ToString
                            Case 3
                                Vamt1 = drsup(1)
                                Vamt2 = drsup(2)
                                If Val(TemP("Value1")) = 0 Then TemP("Value1") = Vamt1.ToString
                                If Val(TemP("Value2")) = 0 Then TemP("Value2") = Vamt2.ToString
                            Case 4
                                Vamt1 = drsup(1)
                                Vamt2 = drsup(2)
                                Vamt3 = drsup(3)
                                If Val(TemP("Value1")) = 0 Then TemP("Value1") = Vamt1.ToString
                                If Val(TemP("Value2")) = 0 Then TemP("Value2") = Vamt2.ToString
                                If Val(TemP("Value3")) = 0 Then TemP("Value3") = Vamt3.ToString
                            Case 5
                                Vamt1 = drsup(1)
                                Vamt2 = drsup(2)
                                Vamt3 = drsup(3)
                                Vamt4 = drsup(4)
                                If Val(TemP("Value1")) = 0 Then TemP("Value1") = Vamt1.ToString
                                If Val(TemP("Value2")) = 0 Then TemP("Value2") = Vamt2.ToString
                                If Val(TemP("Value3")) = 0 Then TemP("Value3") = Vamt3.ToString
                                If Val(TemP("Value4")) = 0 Then TemP("Value4") = Vamt4.ToString

                        End Select


                    Next

                End If

            End If

            Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()

            reportParameters.Add(PCompname)
            reportParameters.Add(PAdr)
            reportParameters.Add(PReportHeading)
            reportParameters.Add(PCstname)

            reportParameters.Add(PTAX1)
            reportParameters.Add(PTAX2)

            reportParameters.Add(PTEL1)
            reportParameters.Add(PTEL2)

            reportParameters.Add(PTEL3)
            reportParameters.Add(PTEL4)
            reportParameters.Add(ProFi)


            ' The data source name has to equal the dataset name declared inside
            ' SalesRegister.rdlc, or LocalReport cannot bind the table.
            viewer.ReportViewer1.LocalReport.DataSources.Add(New  _
                Microsoft.Reporting.WinForms.ReportDataSource("Sales_Register_Report1_USP_Sales_Register_RdlcReport", ds.Tables(0)))

            ' Set after ReportPath because the parameters are checked against the ones the loaded
            ' report definition declares.
            viewer.ReportViewer1.LocalReport.SetParameters(reportParameters)

            viewer.ShowInTaskbar = True

            viewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            viewer.ReportViewer1.ZoomPercent = 100
            viewer.ReportViewer1.RefreshReport()
            viewer.Show()


        Catch ex As Exception
            ' Catches every failure above, including failed service calls and missing columns, and
            ' shows only the exception text.
            MsgBox(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Turns a column name, as returned by the service, back into readable label text. Returns
    ''' Nothing for Nothing input.
    ''' </summary>
    Private Function DecodeInternalField(ByVal toDecode As String) As String
        If toDecode Is Nothing Then Return Nothing
        ' Workaround for excessive URI escaping of column names in LocalReport in .Net 4.6.2
        ' https://social.msdn.microsoft.com/Forums/en-US/750f2640-fd74-4213-a5a3-6eaae3847159/datasource-and-parameter-errors-when-upgrading-to-net-462-and-newest-visual-studio-2017
        ' https://github.com/Microsoft/dotnet/issues/538
        Dim s = toDecode.Replace("_x", "%u").Replace("_", "")
        ' Example: "Freight_x0020_Charges" becomes "Freight%u0020Charges" after the replacements
        ' and decodes to "Freight Charges". Any other underscore is dropped, so "Packing_Charges"
        ' becomes "PackingCharges".
        Return System.Web.HttpUtility.UrlDecode(s)
    End Function
#End Region


    ''' <summary>
    ''' Loads one line per bill item through USP_INV_Wise_Sales_Report and writes it into
    ''' GridDetails. The header query here only serves to refresh companyAddress and to stop early
    ''' when the company has no header row.
    ''' </summary>
    Private Sub Invoice_wise_format()
        Try
            Dim billamt As Double = 0
            Dim Reamt As Double = 0
            Dim totalamt As Double = 0
            Dim totalCess As Double = 0
            Dim totalamtItem As Double = 0
            Dim xmldata As String
            Dim doc As New XmlDocument
            Dim objService As New WovenService
            Dim param(3) As SqlParameter
            Dim ds As New DataSet
            Dim PFar As New SqlParameter

            Dim PrmCompanyId As New SqlParameter
            PrmCompanyId.ParameterName = "@Company_Id"
            PrmCompanyId.DbType = DbType.Int64
            PrmCompanyId.Value = Val(TextBoxCompany.Tag)
            param = {PrmCompanyId}
            xmldata = objService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            Dim dts As New DataSet
            dts = GetDataSet(xmldata)
            If dts Is Nothing Then
                MsgBox("Records Not Found")
                Exit Sub
            ElseIf dts.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            ElseIf dts.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            Else
                companyAddress = Trim(dts.Tables(0).Rows(0)("Address1").ToString()) & "," & Trim(dts.Tables(0).Rows(0)("Address2").ToString()) & "," & Trim(dts.Tables(0).Rows(0)("City").ToString()) & " - " & Trim(dts.Tables(0).Rows(0)("Zip_Code").ToString())
            End If


            PFar.ParameterName = "@StrCond"
            PFar.DbType = DbType.String
            ' Uses the "BillWise" condition string as the only parameter, replacing the header
            ' parameter array.
            PFar.Value = Condition("BillWise")
            param = {PFar}
            xmldata = objService.FillDatasetFromProcedure("USP_INV_Wise_Sales_Report", param).OuterXml
            ds = GetDataSet(xmldata)
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                ' An empty result also clears the grid, so rows from an earlier run are not left
                ' showing.
                clearGrid()
                Exit Sub
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                clearGrid()
                Exit Sub
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                clearGrid()
                Exit Sub
            End If

            With GridDetails
                ' Sizes the grid to the result so no stale rows remain past the new data.
                .MaxRows = ds.Tables(0).Rows.Count
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    ' Grid rows are 1-based, so dataset row 0 goes to grid row 1.
                    .Row = i + 1
                    .Col = ColBillNo
                    .Text = Trim(ds.Tables(0).Rows(i)("BillNo"))
                    ' The bill id is stored as the cell tag of the bill-number column, keeping it
                    ' with the row without showing it.
                    .CellTag = Val(ds.Tables(0).Rows(i)("Sales_Bill_Id"))

                    .Col = ColBilldate
                    .Text = Trim(ds.Tables(0).Rows(i)("Date"))

                    .Col = ColLedger
                    .Text = Trim(ds.Tables(0).Rows(i)("LedgerName"))

                    .Col = ColGstIn
                    .Text = Trim(ds.Tables(0).Rows(i)("GSTIN"))

                    .Col = ColState
                    .Text = CStr(ds.Tables(0).Rows(i)("StateName"))
                    .Col = COLItem
                    .Text = Trim(ds.Tables(0).Rows(i)("ItemName"))

                    .Col = ColHsn
                    .Text = Trim(ds.Tables(0).Rows(i)("PHSNCode"))

                    .Col = Colqty
                    ' Quantity and GST percent pass through Val, so empty or non-numeric values
                    ' show as 0, while the other columns show the trimmed text.
                    .Text = Val(ds.Tables(0).Rows(i)("Quantity"))

                    .Col = ColUom
                    .Text = Trim(ds.Tables(0).Rows(i)("UOM"))

                    .Col = ColTax
                    .Text = Val(ds.Tables(0).Rows(i)("GSTPer"))

                    .Col = ColRate
                    .Text = Trim(ds.Tables(0).Rows(i)("UnitRate"))

                    .Col = ColTaxable
                    .Text = Trim(ds.Tables(0).Rows(i)("TaxableAmount"))

                    .Col = ColDisper
                    .Text = Trim(ds.Tables(0).Rows(i)("Discount_Percentage"))

                    .Col = ColDisAmt
                    .Text = Trim(ds.Tables(0).Rows(i)("DisAmount"))

                    .Col = ColigstAmt
                    .Text = Trim(ds.Tables(0).Rows(i)("IGSTAmt"))

                    .Col = ColSgstAmt
                    .Text = Trim(ds.Tables(0).Rows(i)("SGSTAmt"))

                    .Col = ColCgstAmt
                    .Text = Trim(ds.Tables(0).Rows(i)("CGSTAmt"))

                    .Col = ColRoundoff
                    .Text = Trim(ds.Tables(0).Rows(i)("RoundOffAmt"))

                    .Col = NetAmount
                    .Text = Trim(ds.Tables(0).Rows(i)("NetAmount"))

                    .Col = COLTaxCustomer
                    .Text = Trim(ds.Tables(0).Rows(i)("Sales_Ledger"))

                    .Col = Colpono
                    .Text = Trim(ds.Tables(0).Rows(i)("PONO"))

                    .Col = Colpodate
                    .Text = Trim(ds.Tables(0).Rows(i)("PODATE"))

                    .Col = Coldcno
                    .Text = Trim(ds.Tables(0).Rows(i)("DCNO"))

                    .Col = Coldcdate
                    .Text = Trim(ds.Tables(0).Rows(i)("DCDATE"))

                    .Col = Colbillsup
                    .Text = Trim(ds.Tables(0).Rows(i)("BILLOFSUPPLY"))

                Next
            End With
        Catch ex As Exception
            ' Any failure partway through leaves the rows already written in the grid and shows
            ' the message as a warning.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


End Class
End Namespace
