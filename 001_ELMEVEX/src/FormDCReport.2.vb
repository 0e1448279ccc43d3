' Loads delivery-challan and customer-outstanding data for this form from stored procedures on the
' WovenService web service, and shows it either in spread grids or in a local RDLC report. Each
' loader makes two calls in order. The first fetches the company header and builds the form-level
' companyAddress string. The second fetches the detail rows, filtered by a condition string from
' Condition and by the company id held in TextBoxCompany.Tag. Each result comes back as XML and is
' turned into a DataSet by GetDataSet. If either result has no table or no rows, the loader shows
' "Records Not Found" and stops.
Imports System.Xml
Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
Partial Public Class FormDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills GridDN with delivery challan rows, either all challans or only pending ones, chosen by
    ''' Me.Tag. No return value is assigned, so the function yields Nothing.
    ''' </summary>
    Private Function DC_Load()
        Try
            Dim strerr As String
            Dim dom As New Xml.XmlDocument

            Dim CmdExcel As String
            Dim Dset As DataSet
            Dim WovenService As New ELMEVEX.WovenServ.WovenService
            Dim prmST() = New ELMEVEX.WovenServ.SqlParameter() {}


            Dim dset1 As DataSet = New DataSet
            Dim prmStrCondition As New WovenServ.SqlParameter
            Dim prmCompanyId As New WovenServ.SqlParameter
            Dim prmBarcode As New WovenServ.SqlParameter
            Dim StrCond As String

            Dim dsetc As DataSet = New DataSet

            prmCompanyId.ParameterName = "@Company_Id"
            prmCompanyId.DbType = WovenServ.DbType.Int64
            ' Val turns a non-numeric or empty Tag into 0, so a missing company selection is sent
            ' as company id 0 rather than raising an error.
            prmCompanyId.Value = Val(TextBoxCompany.Tag)

            prmST = New ELMEVEX.WovenServ.SqlParameter() {prmCompanyId}

            strerr = WovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", prmST).OuterXml
            dsetc = GetDataSet(strerr, "")
            ' The three nested checks cover a Nothing DataSet, one with no tables, and one whose
            ' first table is empty. Only after all three pass is Rows(0) read safely below.
            If dsetc Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If dsetc.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If dsetc.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' Joins the address parts with commas and appends the TR No taken from the Banner
            ' column. A DBNull in any of these columns would make Trim throw, and the Catch would
            ' then report it.
            companyAddress = Trim(dsetc.Tables(0).Rows(0).Item("Address1")) + "," + Trim(dsetc.Tables(0).Rows(0).Item("Address2")) + _
                           "," + Trim(dsetc.Tables(0).Rows(0).Item("City")) + " - " + Trim(dsetc.Tables(0).Rows(0).Item("Zip_Code")) + _
                           ", TR No : " + Trim(dsetc.Tables(0).Rows(0).Item("Banner"))


            prmStrCondition.ParameterName = "@StrCond"
            prmStrCondition.DbType = WovenServ.DbType.String
            ' Any Tag other than "All", including Nothing, falls through to the pending-challan
            ' condition.
            If Me.Tag = "All" Then
                prmStrCondition.Value = Condition("All")
            Else
                prmStrCondition.Value = Condition("PendingDC")
            End If

            ' The same parameter object used for the header call is renamed here. This is harmless
            ' because that call has already returned, but the second procedure expects @CompanyId
            ' without the underscore.
            prmCompanyId.ParameterName = "@CompanyId"
            prmCompanyId.DbType = WovenServ.DbType.Int64
            prmCompanyId.Value = Val(TextBoxCompany.Tag)

            prmST = New ELMEVEX.WovenServ.SqlParameter() {prmStrCondition, prmCompanyId}

            CmdExcel = WovenService.FillDatasetFromProcedure("USP_Delivery_Challan_Details_Report", prmST).OuterXml
            Dset = GetDataSet(CmdExcel, "")
            If Dset Is Nothing Then
                ' The grid is cleared before the message so stale rows from an earlier search are
                ' not left on screen. The header failure path above exits without clearing.
                clearItemsDN()
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Dset.Tables.Count = 0 Then
                    clearItemsDN()
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Dset.Tables(0).Rows.Count = 0 Then
                        clearItemsDN()
                        MsgBox("Records Not Found")
                        Exit Function
                    Else
                        With GridDN
                            ' Sizes the grid to exactly one row per DataTable row. Spread rows are
                            ' 1-based, hence .Row = i + 1 for DataTable row i.
                            GridDN.MaxRows = Dset.Tables(0).Rows.Count
                            For i = 0 To GridDN.MaxRows - 1
                                .Row = i + 1
                                .Col = COLCusNameDN
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("Customer_Name"))
                                .Col = COLBranchNameDC
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("Branch_Name"))
                                .Col = COLDnNo
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("Delivery_Chellan_No"))
                                .Col = COLDnDate
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("DCDate"))
                                .Col = COLItemName
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("Product_Details_Description"))
                                .Col = COLQty
                                .Text = Val(Dset.Tables(0).Rows(i).Item("Quantity"))
                                .Col = COLUnit
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("UOM_Description"))

                                .Col = ColStatus
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("Status"))
                                ' Sets the colour on the current cell, so only the Status cell of
                                ' each row is shown in red.
                                .ForeColor = Color.Red
                                .Col = colprepareduser
                                .Text = Trim(Dset.Tables(0).Rows(i).Item("User_Code"))
                            Next
                        End With
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception, including one partway through filling the grid, is only shown to the
            ' user. The grid may then be left partly filled.
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Runs the same two queries as DC_Load but renders the rows in the DeliveryChallanReport RDLC
    ''' in a new viewer window instead of a grid.
    ''' </summary>
    Private Function DC_Report()
        Try
            Dim strerr As String
            Dim dom As New Xml.XmlDocument

            Dim CmdExcel As String
            Dim Dset As DataSet
            Dim WovenService As New ELMEVEX.WovenServ.WovenService
            Dim prmST() = New ELMEVEX.WovenServ.SqlParameter() {}


            Dim dset1 As DataSet = New DataSet
            Dim prmStrCondition As New WovenServ.SqlParameter
            Dim prmCompanyId As New WovenServ.SqlParameter
            Dim prmCompId As New WovenServ.SqlParameter
            Dim StrCond As String

            Dim dsetc As DataSet = New DataSet

            prmCompanyId.ParameterName = "@Company_Id"
            prmCompanyId.DbType = WovenServ.DbType.Int64
            prmCompanyId.Value = Val(TextBoxCompany.Tag)

            prmST = New ELMEVEX.WovenServ.SqlParameter() {prmCompanyId}

            strerr = WovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", prmST).OuterXml
            dsetc = GetDataSet(strerr, "")
            If dsetc Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If dsetc.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If dsetc.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' Unlike the grid and outstanding loaders, this address ends with the GSTIN taken from
            ' the TNGST column, since it is printed on the report.
            companyAddress = Trim(dsetc.Tables(0).Rows(0).Item("Address1")) + "," + Trim(dsetc.Tables(0).Rows(0).Item("Address2")) + _
                           "," + Trim(dsetc.Tables(0).Rows(0).Item("City")) + " - " + Trim(dsetc.Tables(0).Rows(0).Item("Zip_Code")) + _
                           ", GSTIN : " + Trim(dsetc.Tables(0).Rows(0).Item("TNGST"))

            prmStrCondition.ParameterName = "@StrCond"
            prmStrCondition.DbType = WovenServ.DbType.String
            If Me.Tag = "All" Then
                prmStrCondition.Value = Condition("All")
            Else
                prmStrCondition.Value = Condition("PendingDC")
            End If

            prmCompId.ParameterName = "@CompanyId"
            prmCompId.DbType = WovenServ.DbType.Int64
            prmCompId.Value = Val(TextBoxCompany.Tag)

            prmST = New ELMEVEX.WovenServ.SqlParameter() {prmStrCondition, prmCompId}

            CmdExcel = WovenService.FillDatasetFromProcedure("USP_Delivery_Challan_Details_Report", prmST).OuterXml
            Dset = GetDataSet(CmdExcel, "")
            If Dset Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Dset.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Dset.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            Dim rview As New frmRDLCReportViewer
            Dim reportpath As String
            ' The .rdlc file is read from an RDLC folder beside the executable. If it is missing,
            ' the failure surfaces when the report is refreshed and ends up in the Catch.
            reportpath = Application.StartupPath & "\RDLC\DeliveryChallanReport.rdlc"
            rview.ReportViewer1.LocalReport.ReportPath = reportpath

            Dim param1 As New ReportParameter
            param1.Name = "CompanyName"
            param1.Values.Add(Trim(TextBoxCompany.Text))

            Dim param2 As New ReportParameter
            param2.Name = "CompanyAddress"
            param2.Values.Add(Trim(companyAddress))


            Dim param4 As New ReportParameter
            param4.Name = "ReportHeading"
            If Me.Tag = "All" Then
                ' When ComboBoxDateType has index 1 selected, both ends of the range show the
                ' from-date, so the heading names a single day. Any other index shows the
                ' from-date and the to-date.
                param4.Values.Add("Delivery Challan Details Between  " + Trim(DateTimePickerFromDate.Text) + "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Else
                param4.Values.Add(" Pending Delivery Challan Details Between  " + Trim(DateTimePickerFromDate.Text) + "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            End If

            Dim param5 As New ReportParameter
            param5.Name = "CustomerName"
            ' A customer Tag of 0 (or non-numeric) means no customer filter, so a single space is
            ' passed. Passing an empty value list could leave the parameter unset.
            If Val(TextBoxCustomer.Tag) = 0 Then
                param5.Values.Add(" ")
            Else
                param5.Values.Add(" For the Customer :" + Trim(TextBoxCustomer.Text))
            End If

            Dim listParam As New List(Of ReportParameter)
            listParam.Add(param1)
            listParam.Add(param2)
            listParam.Add(param4)
            listParam.Add(param5)
            ' The data source name must match the dataset name defined inside the .rdlc, or the
            ' report renders without data.
            rview.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Delivery_Challan_Report_USP_Delivery_Challan_Details_Report", Dset.Tables(0)))
            ' Parameters are set after ReportPath so the local report can check them against the
            ' definition it has loaded.
            rview.ReportViewer1.LocalReport.SetParameters(listParam)

            rview.ShowInTaskbar = True
            rview.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            rview.ReportViewer1.ZoomPercent = 100
            rview.ReportViewer1.RefreshReport()

            ' Shown modelessly, so several report windows can be open at once and this method
            ' returns immediately.
            rview.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads per-customer receivable totals into GridOSRecievable and fills the opening, debit,
    ''' credit and balance summary boxes. Positive amounts are shown as Dr and negative as Cr.
    ''' </summary>
    Private Function LoadCustomerOutstanding_Summary_Report()
        Try
            Dim strerr As String
            Dim dom As New Xml.XmlDocument

            Dim CmdExcel As String
            Dim Dset As DataSet
            Dim WovenService As New ELMEVEX.WovenServ.WovenService
            Dim prmST() = New ELMEVEX.WovenServ.SqlParameter() {}


            Dim dset1 As DataSet = New DataSet
            Dim prmStrCondition As New WovenServ.SqlParameter
            Dim prmCompanyId As New WovenServ.SqlParameter
            Dim StrCond As String
            Dim prmLedgerId As New WovenServ.SqlParameter
            Dim prmFromDate As New WovenServ.SqlParameter
            Dim prmOpenBal As New WovenServ.SqlParameter
            Dim prmGroup_Id As New WovenServ.SqlParameter
            Dim prmToDate As New WovenServ.SqlParameter
            Dim dsetc As DataSet = New DataSet
            Dim DebitTotal As Decimal = 0
            Dim NetCla As Decimal = 0
            Dim Bala As String

            Dim OpenBalNum As Double = 0
            prmCompanyId.ParameterName = "@Company_Id"
            prmCompanyId.DbType = WovenServ.DbType.Int64
            prmCompanyId.Value = Val(TextBoxCompany.Tag)

            prmST = New ELMEVEX.WovenServ.SqlParameter() {prmCompanyId}

            strerr = WovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", prmST).OuterXml
            dsetc = GetDataSet(strerr, "")
            If dsetc Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If dsetc.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If dsetc.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            companyAddress = Trim(dsetc.Tables(0).Rows(0).Item("Address1")) + "," + Trim(dsetc.Tables(0).Rows(0).Item("Address2")) + _
                           "," + Trim(dsetc.Tables(0).Rows(0).Item("City")) + " - " + Trim(dsetc.Tables(0).Rows(0).Item("Zip_Code")) + _
                           ", TR No : " + Trim(dsetc.Tables(0).Rows(0).Item("Banner"))

            ' This procedure takes the condition as @StrCon, not @StrCond as the challan
            ' procedures do.
            prmStrCondition.ParameterName = "@StrCon"
            prmStrCondition.DbType = WovenServ.DbType.String
            prmStrCondition.Value = Condition("CustomerOutstandingSummary")


            ' Forces the date-type selection back to index 0 before the date pickers are read.
            ComboBoxDateType.SelectedIndex = 0
            prmFromDate.ParameterName = "@FromDate"
            prmFromDate.DbType = WovenServ.DbType.String
            ' Dates are sent as strings produced by DtToYMD rather than as date-typed parameters.
            prmFromDate.Value = DtToYMD(DateTimePickerFromDate.Value).ToString()

            prmLedgerId.ParameterName = "@LedgerId"
            prmLedgerId.DbType = WovenServ.DbType.Int64
            ' A Tag of 0 is sent when no customer is chosen.
            prmLedgerId.Value = Val(TextBoxCustomer.Tag)

            Dim prmPdcStr As New ELMEVEX.WovenServ.SqlParameter
            Dim str As String = ""
            If ChkPDC.Checked = False Then
                str = " and T.Regularized='Y'"
            End If
            prmPdcStr.ParameterName = "@PdcStr"
            prmPdcStr.DbType = WovenServ.DbType.String
            ' When ChkPDC is ticked, a blank fragment is sent and adds no filter. Otherwise the
            ' text limits rows to those with Regularized = 'Y'.
            If ChkPDC.Checked = True Then
                prmPdcStr.Value = " "
            Else
                prmPdcStr.Value = " and T.Regularized ='Y'"
            End If
            prmGroup_Id.ParameterName = "@Group_Id"
            prmGroup_Id.DbType = WovenServ.DbType.String
            prmGroup_Id.Value = "and Group_Id in (27)"
            prmOpenBal.ParameterName = "@OpenBal"
            prmOpenBal.DbType = WovenServ.DbType.String
            ' This fragment drops accounts whose opening balance plus debits minus credits floors
            ' to zero. So accounts that fully net out do not appear.
            prmOpenBal.Value = " and floor(((OpeningBal+ convert(numeric(18,2),sum(Debit))) - convert(numeric(18,2),sum(Credit)))) <> 0 "
            prmToDate.ParameterName = "@ToDate"
            prmToDate.DbType = WovenServ.DbType.String
            prmToDate.Value = DtToYMD(DateTimePickerToDate.Value).ToString()

            prmST = New ELMEVEX.WovenServ.SqlParameter() {prmCompanyId, prmLedgerId}

            ' Only this array is sent. Parameters are matched by name, so their order here does
            ' not bind them.
            prmST = New ELMEVEX.WovenServ.SqlParameter() {prmStrCondition, prmFromDate, prmLedgerId, prmCompanyId, prmPdcStr, prmGroup_Id, prmOpenBal, prmToDate}

            CmdExcel = WovenService.FillDatasetFromProcedure("USP_Customer_Accounts_Summary", prmST).OuterXml
            Dset = GetDataSet(CmdExcel, "")
            If Dset Is Nothing Then
                MsgBox("Records Not Found")
                clearItemsOSR()
                Exit Function
            Else
                If Dset.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    clearItemsOSR()
                    Exit Function
                Else
                    If Dset.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        clearItemsOSR()
                        Exit Function
                    End If
                End If
            End If

            ' The form-level totals are reset before accumulation so that an earlier run cannot
            ' inflate them.
            OSTAmount = 0
            OSPAmount = 0
            OSBAmount = 0
            With GridOSRecievable
                GridOSRecievable.MaxRows = Dset.Tables(0).Rows.Count
                For i = 0 To GridOSRecievable.MaxRows - 1
                    .Row = i + 1
                    .Col = COLCusNameR
                    .Text = Trim(Dset.Tables(0).Rows(i).Item("CustomerName"))
                    .Row = i + 1
                    .Col = COLPhone
                    .Text = Trim(Dset.Tables(0).Rows(i).Item("Phone"))
                    .Row = i + 1
                    .Col = COLMobileNo
                    .Text = Trim(Dset.Tables(0).Rows(i).Item("MobileNo"))
                    .Row = i + 1
                    .Col = COLOpeningBalR
                    ' A zero opening balance is left blank. For example, -1500.5 is shown as
                    ' "1500.50 Cr" and 200 as "200.00 Dr".
                    If Val(Dset.Tables(0).Rows(i).Item("OpeningBal")) = 0 Then
                        .Text = ""
                    Else
                        If Val(Dset.Tables(0).Rows(i).Item("OpeningBal")) < 0 Then
                            .Text = Format(Math.Abs(Val(Dset.Tables(0).Rows(i).Item("OpeningBal"))), "#0.00") + " " + "Cr"
                            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        Else
                            .Text = Format(Val(Dset.Tables(0).Rows(i).Item("OpeningBal")), "#0.00") + " " + "Dr"
                            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                    End If

                    ' The signed opening balance is accumulated before any display formatting, so
                    ' Cr rows reduce the total.
                    OpenBalNum += Val(Dset.Tables(0).Rows(i).Item("OpeningBal"))
                    .Col = COLTAmount
                    .Text = Val(Dset.Tables(0).Rows(i).Item("Debit"))
                    OSTAmount += Val(Dset.Tables(0).Rows(i).Item("Debit"))
                    .Col = COLPAmount
                    .Text = Val(Dset.Tables(0).Rows(i).Item("Credit"))
                    OSPAmount += Val(Dset.Tables(0).Rows(i).Item("Credit"))

                    .Col = COLBalnce

                    ' The closing balance is debit plus opening minus credit. For example, debit
                    ' 1000, opening 200 and credit 1500 give -300, shown as "300.00 Cr". A zero
                    ' result shows as "0.00 Dr".
                    NetCla = ((Val(Dset.Tables(0).Rows(i).Item("Debit")) + Val(Dset.Tables(0).Rows(i).Item("OpeningBal"))) - Val(Dset.Tables(0).Rows(i).Item("Credit")))
                    If NetCla < 0 Then
                        Bala = Math.Abs(NetCla).ToString("0.00")
                        .Text = Bala + " " + "Cr"
                        .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    Else
                        Bala = Math.Abs(NetCla).ToString("0.00")
                        .Text = Bala + " " + "Dr"
                        .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    End If
                    DebitTotal += Val(NetCla)
                Next
            End With
            ' Uses the same sign rule as the rows: the sum of opening balances is shown unsigned,
            ' with Cr when negative.
            If OpenBalNum < 0 Then
                TextBoxOpenBal.Text = Math.Abs(OpenBalNum).ToString("#0.00") & " " & "Cr"
            Else
                TextBoxOpenBal.Text = OpenBalNum.ToString("#0.00") & " " & "Dr"
            End If
            txtTAmt.Text = Val(OSTAmount)
            ' Re-formats the plain number with thousands separators. For example, 12345.6 becomes
            ' "12,345.60".
            txtTAmt.Text = String.Format("{0:#,##0.00}", Double.Parse(txtTAmt.Text))
            txtPAmt.Text = Val(OSPAmount)
            txtPAmt.Text = String.Format("{0:#,##0.00}", Double.Parse(txtPAmt.Text))
            Dim BalAmount As Double = 0
            ' Recomputes the overall balance from the three totals instead of summing the row
            ' balances. The Dr/Cr rule is the same.
            BalAmount = OpenBalNum + OSTAmount - OSPAmount
            If BalAmount < 0 Then
                txtBAmt.Text = Math.Abs(BalAmount).ToString("#0.00") & " " & "Cr"
            Else
                txtBAmt.Text = BalAmount.ToString("#0.00") & " " & "Dr"
            End If
            ' Resets the totals once they have been displayed so the next load or clear starts
            ' from zero.
            OSTAmount = 0
            OSPAmount = 0
            OSBAmount = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Empties the outstanding grid and its summary text boxes, and zeroes the form-level totals,
    ''' when a search returns no rows.
    ''' </summary>
    Private Sub clearItemsOSR()
        ' The row count is set to 0 first and then set to the value of COLTaxableAmt.
        GridOSRecievable.MaxRows = 0
        GridOSRecievable.MaxRows = COLTaxableAmt
        txtTAmt.Text = ""
        txtPAmt.Text = ""
        txtBAmt.Text = ""
        OSTAmount = 0
        OSPAmount = 0
        OSBAmount = 0
    End Sub
End Class
End Namespace
