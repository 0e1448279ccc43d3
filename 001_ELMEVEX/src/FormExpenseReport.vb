' Lets the user pick a company, a branch, an expense account and a month and year, then runs
' stored procedures through the WovenService web service to show either an RDLC month-wise expense
' report or a bar chart. Each lookup box keeps its display name in Text and its numeric id in Tag.
' Condition reads only those Tags and the combo indexes, so the filter follows the Tag and not
' whatever text happens to be shown. Init and ClearText restore defaults from the global login
' details. The companyAddress field carries the header address into the report parameters, and
' both output paths need a month index from 1 to 12 first.
Namespace ELMEVEX
Public Class FormExpenseReport
    ''' <summary>
    ''' Last SQL fragment produced by Condition; it is cleared by ClearText and at the start of
    ''' every Condition call, so fragments never pile up across calls.
    ''' </summary>
    Private StrCond As String
    ''' <summary>
    ''' Company address shown in the report header; it is set from the global company details on
    ''' each activation and replaced from the header procedure's first row just before the report is
    ''' built.
    ''' </summary>
    Dim companyAddress As String

    ''' <summary>
    ''' Resets the form to its defaults; it runs on load and from Cancel. ClearText runs first, then
    ''' the company box gets the logged-in company, whose id in Tag keeps the company filter on
    ''' until the user clears the box.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Returns every filter to defaults taken from the global working date and the logged-in branch
    ''' and user.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        ' The month combo index equals the month number, so index 0 is the placeholder that both
        ' output buttons reject; a working date in March, for example, selects index 3.
        ComboBoxMonth.SelectedIndex = DateAndTime.Month(CDate(gDate))
        ComboBoxYear.Text = DateAndTime.Year(CDate(gDate))
        TextBoxCustomer.Text = ""
        TextBoxCustomer.Tag = ""
        ' Date type index 0 means cumulative from January to the chosen month, and any other index
        ' means the chosen month alone; Condition and the report month flags both read it this
        ' way.
        ComboBoxDateType.SelectedIndex = 0
        ' Pay mode index 0 keeps positive net sums and index 1 keeps zero-or-negative sums in the
        ' GroupBycond fragment.
        ComboBoxPayMode.SelectedIndex = 0
        ' The branch defaults to the login branch, and its Tag holds the numeric branch id used by
        ' the branch clause in Condition.
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        ' Only users whose Special_User flag is "Y" may choose another branch. Everyone else gets
        ' a disabled box locked to the login branch with a light yellow background.
        If Trim(gblUserDet.Special_User = "Y") Then
            txtBranchName.Enabled = True
            txtBranchName.BackColor = Color.White
            lblBranchName.Enabled = True
        Else
            txtBranchName.Enabled = False
            txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
            txtBranchName.BackColor = Color.LightYellow
            lblBranchName.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the expense-account lookup seeded with the current box text. When the lookup reports a
    ''' choice, the name goes to Text and the id to Tag; otherwise both stay as they were.
    ''' </summary>
    Private Sub Customer_Help()
        Dim Condstr As String = ""
        Dim clsGSearch As New clsGblSearch
        Dim elmevexCustomer As New clsGblSearch.ELMEVEX_CustomerType
        Try

            ' For Customer_Log "N", the list holds active accounts in the two expense groups that
            ' belong to the current global company or are marked common. Each clause is joined
            ' with a leading " and".
            If Trim(gblUserDet.Customer_Log) = "N" Then
                Condstr = Condstr & " and tc.Active = 'Y'"
                Condstr = Condstr & " and GroupName in ('Indirect Expenses','Direct Expenses')"
                Condstr = Condstr & " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
                elmevexCustomer = clsGSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), Condstr, "")
                If elmevexCustomer.Ret = True Then
                    TextBoxCustomer.Text = Trim(elmevexCustomer.Customer_Name)
                    TextBoxCustomer.Tag = Val(elmevexCustomer.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                Condstr = " Customer_Log = 'Y' "
                Condstr = Condstr & " and userID = " & Val(gblUserId)
                elmevexCustomer = clsGSearch.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), Condstr)
                If elmevexCustomer.Ret = True Then
                    TextBoxCustomer.Text = Trim(elmevexCustomer.Customer_Name)
                    TextBoxCustomer.Tag = Val(elmevexCustomer.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Company lookup limited to active companies; a confirmed choice replaces the name and id,
    ''' which changes the H.Company_Id filter and the company header used by the report.
    ''' </summary>
    Private Sub Company_Help()
        Dim Condstr As String = ""
        Dim clsGSearch As New clsGblSearch
        Dim elmevexCompany As New clsGblSearch.ELMEVEX_CompanyType
        Try
            Condstr = Condstr & " and Active = 'Y'"
            elmevexCompany = clsGSearch.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), Condstr)
            If elmevexCompany.Ret = True Then
                TextBoxCompany.Text = Trim(elmevexCompany.Company_Name)
                TextBoxCompany.Tag = Val(elmevexCompany.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the SQL fragment named by RptName, built from the current Tags and combo selections;
    ''' an unknown name returns an empty string. For "Wherecond", supplier Tag 12, company Tag 1,
    ''' date type 0 and month index 4 give " and H.Supplier_Id = 12 and H.Company_Id = 1 and
    ''' Month(Bill_Payment_Date) between 1 and 4 and  Year(Bill_Payment_Date) = " followed by the
    ''' year text. A branch clause is placed in front when its test passes.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        Dim RepName As String
        StrCond = ""
        RepName = RptName
        Select Case RepName
            Case "Wherecond"
                ' The branch clause is assigned rather than appended because it comes first; every
                ' later clause appends to it.
                If Val(txtBranchName.Tag <> 0) <> 0 Then
                    StrCond = " and Branch_Id =  " & Val(txtBranchName.Tag)
                End If
                ' An empty Tag gives Val 0, so clearing a lookup box drops that filter.
                If Val(TextBoxCustomer.Tag) <> 0 Then
                    StrCond = StrCond & " and H.Supplier_Id = " & Val(TextBoxCustomer.Tag)
                End If
                If Val(TextBoxCompany.Tag) <> 0 Then
                    StrCond = StrCond & " and H.Company_Id = " & Val(TextBoxCompany.Tag)
                End If
                ' Index 0 gives a year-to-date range, so month 6 yields "between 1 and 6"; any
                ' other date type yields "= 6" alone.
                If ComboBoxDateType.SelectedIndex = 0 Then
                    StrCond = StrCond & " and  Month(Bill_Payment_Date) between " & Val(1) & " and " & Val(ComboBoxMonth.SelectedIndex)
                Else
                    StrCond = StrCond & " and  month(Bill_Payment_Date) = " & Val(ComboBoxMonth.SelectedIndex)
                End If
                ' The year clause is always added; year text that is not numeric becomes 0 through
                ' Val.
                StrCond = StrCond & " and  Year(Bill_Payment_Date) = " & Val(ComboBoxYear.Text)
            ' HAVING fragment on the summed Net_Amount; a pay mode index other than 0 or 1 adds
            ' nothing and leaves an empty string.
            Case "GroupBycond"
                If ComboBoxPayMode.SelectedIndex = 0 Then
                    StrCond = StrCond & " having isnull(sum(Net_Amount),0) > 0 "
                ElseIf ComboBoxPayMode.SelectedIndex = 1 Then
                    StrCond = StrCond & " having isnull(sum(Net_Amount),0) <= 0 "
                End If
        End Select
        Return StrCond
    End Function

    ''' <summary>
    ''' Builds and opens the month-wise expense report. It first reads the selected company's header
    ''' row to build the address, then runs the expense procedure with the Wherecond fragment. Only
    ''' when both calls return at least one row does it load the RDLC file, set the parameters and
    ''' show the viewer; otherwise it shows "Records Not Found" and stops. Any exception is reported
    ''' in a message box, and no value is returned.
    ''' </summary>
    Private Function ProfitLossMonthWise()
        Try
            Dim xmlDoc As New System.Xml.XmlDocument
            Dim strXml As String
            Dim objWc As New ELMEVEX.WovenServ.WovenService
            Dim Params() As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim resultstring As New WovenServ.SqlParameter
            Dim CompID As New WovenServ.SqlParameter
            Dim Department As New WovenServ.SqlParameter
            Dim Billpayment As New WovenServ.SqlParameter
            Dim Branch As New WovenServ.SqlParameter
            Dim paramno As New WovenServ.SqlParameter
            Dim DSETCheck As New DataSet

            ' The header procedure is keyed by the company chosen in TextBoxCompany.Tag, not by
            ' the login company.
            CompID.ParameterName = "@Company_Id"
            CompID.DbType = WovenServ.DbType.Int64
            CompID.Value = Val(TextBoxCompany.Tag)
            Params = {CompID}
            ' The service result's OuterXml text is turned back into a DataSet by GetDataSet;
            ' every service call in this form follows this pattern.
            strXml = objWc.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Params).OuterXml
            DSETCheck = GetDataSet(strXml, "")
            ' Each empty-result check uses Exit Try, so nothing after it runs and no viewer is
            ' opened.
            If DSETCheck Is Nothing Then
                MsgBox("Records Not Found")
                Exit Try
            ElseIf DSETCheck.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Try
            ElseIf DSETCheck.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Try
            Else
                ' The address is taken from the first header row only, and it overwrites the value
                ' set in the Activated handler.
                companyAddress = Trim(DSETCheck.Tables(0).Rows(0)("Address1")) & "," & Trim(DSETCheck.Tables(0).Rows(0)("Address2")) & "," & Trim(DSETCheck.Tables(0).Rows(0)("City")) & " - " & Trim(DSETCheck.Tables(0).Rows(0)("Zip_Code")) & ", GSTIN : " & Trim(DSETCheck.Tables(0).Rows(0)("TNGST"))

            End If
            resultstring.ParameterName = "@Wherecond"
            resultstring.DbType = WovenServ.DbType.String
            ' The whole filter travels as one string parameter holding the fragment built by
            ' Condition.
            resultstring.Value = Condition("Wherecond")
            Params = {resultstring}

            ' The second call reuses the same service object, with Params now holding only
            ' @Wherecond.
            strXml = objWc.FillDatasetFromProcedure("USP_MonthWise_Expense_Report", Params).OuterXml
            ds = GetDataSet(strXml, "")
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Try
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Try
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Try
            Else
                Dim frmRDLCReport As New frmRDLCReportViewer
                Dim reportPath As String
                ' The report definition is read from an RDLC folder under the application's
                ' startup directory, so it must be deployed beside the executable.
                reportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\MonthWiseExpense.rdlc"
                frmRDLCReport.ReportViewer1.LocalReport.ReportPath = reportPath
                Dim companyName As New Microsoft.Reporting.WinForms.ReportParameter
                companyName.Name = "CompanyName"
                ' The company name comes from the global login company, while the address comes
                ' from the selected company's header row.
                companyName.Values.Add(Trim(gblCompDet.Company))
                Dim companyAddress_ As New Microsoft.Reporting.WinForms.ReportParameter
                companyAddress_.Name = "CompanyAddress"
                companyAddress_.Values.Add(Trim(companyAddress))
                Dim Year As New Microsoft.Reporting.WinForms.ReportParameter
                Year.Name = "Year"
                Year.Values.Add(Trim(ComboBoxYear.Text))


                ' Twelve month parameters, one per month; each gets a single "True" or "False"
                ' text value below, and their names must match the report's parameter names.
                Dim rDText1 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText1.Name = "Jan"

                Dim rDText2 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText2.Name = "Feb"

                Dim rDText3 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText3.Name = "Mar"

                Dim rDText4 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText4.Name = "Apr"

                Dim rDText5 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText5.Name = "May"

                Dim rDText6 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText6.Name = "Jun"

                Dim rDText7 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText7.Name = "Jul"

                Dim rDText8 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText8.Name = "Aug"

                Dim rDText9 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText9.Name = "Sep"

                Dim rDText10 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText10.Name = "Oct"

                Dim rDText11 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText11.Name = "Nov"

                Dim rDText12 As New Microsoft.Reporting.WinForms.ReportParameter
                rDText12.Name = "Dec"
                ' Date type 1 flags only the chosen month with "False", while the other branch
                ' flags every month from January to the chosen one. With month index 3, for
                ' example, only Mar is "False" here, but Jan, Feb and Mar are "False" in the
                ' cumulative branch, matching the month range in the Wherecond fragment.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    ' Every case adds exactly one value to each of the twelve parameters. An index
                    ' outside 1 to 12 would add none, and the button's month check rules out index
                    ' 0.
                    Select Case ComboBoxMonth.SelectedIndex
                        Case 1 'jan
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 2 'feb
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 3 'mar
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 4 'apr
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 5 'may
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 6 'jun
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 7 'jul
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("False")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 8
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("False")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 9
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("False")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 10
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("False")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 11
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("False")
                            rDText12.Values.Add("True")
                        Case 12
                            rDText1.Values.Add("True")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("False")
                    End Select
                Else
                    ' This branch reads the same month index through Val. The number of leading
                    ' "False" values equals the month number, so index 8 marks Jan to Aug "False"
                    ' and Sep to Dec "True".
                    Select Case Val(ComboBoxMonth.SelectedIndex)
                        Case 1 'jan
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("True")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 2 'feb
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("True")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 3 'mar
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("True")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 4 'apr
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("True")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 5 'may
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("True")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 6 'jun
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("True")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 7 'jul
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("False")
                            rDText8.Values.Add("True")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 8
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("False")
                            rDText8.Values.Add("False")
                            rDText9.Values.Add("True")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 9
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("False")
                            rDText8.Values.Add("False")
                            rDText9.Values.Add("False")
                            rDText10.Values.Add("True")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 10
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("False")
                            rDText8.Values.Add("False")
                            rDText9.Values.Add("False")
                            rDText10.Values.Add("False")
                            rDText11.Values.Add("True")
                            rDText12.Values.Add("True")
                        Case 11
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("False")
                            rDText8.Values.Add("False")
                            rDText9.Values.Add("False")
                            rDText10.Values.Add("False")
                            rDText11.Values.Add("False")
                            rDText12.Values.Add("True")
                        ' December selected cumulatively covers the whole year, so every month is
                        ' "False".
                        Case 12
                            rDText1.Values.Add("False")
                            rDText2.Values.Add("False")
                            rDText3.Values.Add("False")
                            rDText4.Values.Add("False")
                            rDText5.Values.Add("False")
                            rDText6.Values.Add("False")
                            rDText7.Values.Add("False")
                            rDText8.Values.Add("False")
                            rDText9.Values.Add("False")
                            rDText10.Values.Add("False")
                            rDText11.Values.Add("False")
                            rDText12.Values.Add("False")
                    End Select

                End If
                ' The list holds the header values followed by Jan to Dec; SetParameters matches
                ' each one by name.
                Dim listParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
                listParam.Add(companyName)
                listParam.Add(companyAddress_)
                listParam.Add(Year)
                listParam.Add(rDText1) 'jan
                listParam.Add(rDText2) 'feb
                listParam.Add(rDText3) 'mar
                listParam.Add(rDText4) 'apr
                listParam.Add(rDText5) 'may
                listParam.Add(rDText6) 'jun
                listParam.Add(rDText7) 'jul
                listParam.Add(rDText8) 'aug
                listParam.Add(rDText9) 'sep
                listParam.Add(rDText10)  'oct
                listParam.Add(rDText11) 'nov
                listParam.Add(rDText12) 'dec
                ' The data source name must equal the dataset name inside MonthWiseExpense.rdlc,
                ' or the report cannot bind the first result table.
                frmRDLCReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ProfitLossMonthWiseDS_USP_MonthWise_ProfitLoss_Report", ds.Tables(0)))
                ' Parameters are set after the data source and before RefreshReport, so the first
                ' render already uses them.
                frmRDLCReport.ReportViewer1.LocalReport.SetParameters(listParam)
                frmRDLCReport.ShowInTaskbar = True
                ' Print layout at full-page zoom; Show opens the viewer non-modally, so several
                ' reports can be open at once.
                frmRDLCReport.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
                frmRDLCReport.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.FullPage
                frmRDLCReport.ReportViewer1.ZoomPercent = 100
                frmRDLCReport.ReportViewer1.RefreshReport()
                frmRDLCReport.Show()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the address from the global company details every time the form gains focus.
    ''' </summary>
    Private Sub FormDCReport_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)


    End Sub

    Private Sub FormDCReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The report path checks the company text rather than its Tag and rejects month index 0.
    ''' Because the company check comes first, its message wins when both are missing.
    ''' </summary>
    Private Sub ButtonShowReport_Click(sender As Object, e As EventArgs) Handles ButtonShowReport.Click
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
        ElseIf Val(ComboBoxMonth.SelectedIndex) = 0 Then
            MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
            ComboBoxMonth.Focus()
        Else
            ' ProfitLossMonthWise shows its own messages, so nothing more happens here.
            ProfitLossMonthWise()
        End If
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Call Init()
    End Sub

    ''' <summary>
    ''' Clicking the caption behaves like pressing F2 in the customer box.
    ''' </summary>
    Private Sub LabelCustomerName_Click(sender As Object, e As EventArgs) Handles LabelCustomerName.Click
        Dim kEvent As New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, kEvent)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCustomer.KeyDown
        ' F2 or Enter opens the lookup; other keys only edit the text.
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then
            Call Customer_Help()
        End If
    End Sub

    ''' <summary>
    ''' When the box is emptied, the Tag is set to "", so Val(Tag) in Condition is 0 and the
    ''' supplier filter is dropped.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Has no body; the date type is read directly by Condition and the report code when they run.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDateType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clicking the caption behaves like pressing F2 in the company box.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Dim kEvent As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, kEvent)
    End Sub

    Private Sub TextBoxCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCompany.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then
            Call Company_Help()
        End If
    End Sub

    ''' <summary>
    ''' Whitespace-only text counts as empty here, while the customer box checks length only.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Chart path. It runs the same checks as the report button but needs a nonzero company id in
    ''' Tag rather than non-empty text. It runs the Wherecond fragment through one of two procedures
    ''' and hands the result set and the month index to FormBarChart.
    ''' </summary>
    Private Sub BtnChart_Click(sender As Object, e As EventArgs) Handles BtnChart.Click
        If Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
        ElseIf Val(ComboBoxMonth.SelectedIndex) = 0 Then
            MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
            ComboBoxMonth.Focus()
        Else
            Dim xmlDoc As New System.Xml.XmlDocument
            Dim strXml As String
            Dim objWc As New ELMEVEX.WovenServ.WovenService
            Dim Params() As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim resultstring As New WovenServ.SqlParameter
            Dim CompID As New WovenServ.SqlParameter
            Dim Department As New WovenServ.SqlParameter
            Dim Billpayment As New WovenServ.SqlParameter
            Dim Branch As New WovenServ.SqlParameter
            Dim paramno As New WovenServ.SqlParameter
            Dim DSETCheck As New DataSet
            Dim frmBarChart As New FormBarChart

            resultstring.ParameterName = "@Wherecond"
            resultstring.DbType = WovenServ.DbType.String
            resultstring.Value = Condition("Wherecond")
            Params = {resultstring}

            ' With an account selected, the per-account procedure is used; with none selected, the
            ' overall procedure.
            If Val(TextBoxCustomer.Tag) <> 0 Then
                strXml = objWc.FillDatasetFromProcedure("USP_MonthWise_Expense_Report", Params).OuterXml
            Else
                strXml = objWc.FillDatasetFromProcedure("USP_MonthWise_Expense_Report_Overall", Params).OuterXml
            End If



            ds = GetDataSet(strXml, "")
            If ds Is Nothing Then
                MsgBox("Records Not Found")
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
            Else
                ' A single row whose STotal holds the text '0.00' is treated as no data, so the
                ' chart is not opened. An overall result made of one zero-total row, for example,
                ' stops here.
                If ds.Tables(0).Rows.Count = 1 Then
                    Dim Dr1() As DataRow = ds.Tables(0).Select("STotal='0.00'")
                    If Dr1.Length <> 0 Then
                        MsgBox("Records Not Found")
                        Exit Sub
                    End If
                End If
                ' The chart receives the month index as an integer, which is 1 to 12 after the
                ' check above.
                frmBarChart.ShowChart(ds, CInt(Val(ComboBoxMonth.SelectedIndex)))
                frmBarChart.Show()
            End If
        End If
    End Sub

    Private Sub GroupBoxDateSelection_Enter(sender As Object, e As EventArgs) Handles GroupBoxDateSelection.Enter

    End Sub

    ''' <summary>
    ''' Asks for confirmation using the shared close message and closes only on Yes.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        If MessageBox.Show(Trim(TBSMODCommon.Global_StrCloseMessage), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Minimizes the form; the SizeChanged handler then switches the border style.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Caption click acts as F2 in the branch box; a disabled caption receives no clicks.
    ''' </summary>
    Private Sub lblBranchName_Click(sender As Object, e As EventArgs) Handles lblBranchName.Click
        Dim kEvent As New KeyEventArgs(Keys.F2)
        txtBranchName_KeyDown(sender, kEvent)
    End Sub

    ''' <summary>
    ''' The branch lookup is limited to branches of the global company id, not the company chosen in
    ''' TextBoxCompany. A confirmed choice replaces the branch name and id.
    ''' </summary>
    Private Sub Branch_Help()
        Dim Condstr As String = ""
        Dim clsGSearch As New clsGblSearch
        Dim elmevexCustomer As New clsGblSearch.ELMEVEX_CompanyBranchType
        Try

            Condstr = Condstr & " And TCM.Company_Id= " & Val(gblCompId)
            elmevexCustomer = clsGSearch.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), Condstr)
            If elmevexCustomer.Ret = True Then
                txtBranchName.Text = Trim(elmevexCustomer.Branch_Name)
                txtBranchName.Tag = Val(elmevexCustomer.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' A disabled branch box receives no keys, so only users with Special_User "Y" can reach this
    ''' lookup from the keyboard.
    ''' </summary>
    Private Sub txtBranchName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then
            Call Branch_Help()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the box sets the Tag to 0, the value the branch test in Condition compares against.
    ''' </summary>
    Private Sub txtBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyUp
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Closing goes through the shared Esc_FormClosing routine, which is given the event args, this
    ''' form and its title.
    ''' </summary>
    Private Sub FormExpenseReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        modCommon.Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Escape closes the form, which passes through the FormClosing handler above.
    ''' </summary>
    Private Sub FormExpenseReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A minimized form gets a tool-window border and returns to a sizable border when restored; a
    ''' maximized state leaves the border unchanged.
    ''' </summary>
    Private Sub FormExpenseReport_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
