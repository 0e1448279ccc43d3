' Lets the user pick a company, branch, product category, month, year, date mode and amount
' filter, then shows category-wise sales either as an RDLC report or as a bar chart. Both output
' paths build the same condition text through Condition, using the current control values and the
' ids kept in each text box's Tag. That text goes as the single @Wherecond parameter to a stored
' procedure through the WovenService, and an empty result stops with "Records Not Found". The
' report path also fetches the company header for companyAddress and sets twelve True/False month
' parameters that mirror the month range in the condition. Lookups, opened by F2, Enter or a click
' on the matching label, fill a box's Text and Tag, and Init resets everything from the global
' company, branch and user details on load and on Cancel.
Namespace ELMEVEX
Public Class FormCategoryWiseReport
    ''' <summary>
    ''' Holds the condition text Condition is building; Condition resets it at the start of every
    ''' call and ClearText also empties it, so its contents only matter during one Condition call.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Address line passed to the report as CompanyAddress; rebuilt from the global company details
    ''' each time the form is activated and then overwritten from the company header row inside
    ''' ProfitLossMonthWise before the report reads it.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>
    ''' Puts the form back to its starting state: filters are cleared, focus moves to the category
    ''' box, and the company name and id are reloaded from the global company details. Runs on Load
    ''' and again from Cancel.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        txtCategory.Focus()
        ' Text is what the user sees, while Tag holds the numeric id that Condition and the header
        ' procedure actually read, so the two are always set together.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Restores default filter values: current month and year from gDate, empty category, first
    ''' date type and pay mode, and the logged-in branch, with branch editing allowed only for
    ''' special users.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        ' Month(gDate) returns 1 to 12 and is used directly as the index, so item k of
        ' ComboBoxMonth stands for month k and index 0 is the entry both buttons reject as "no
        ' month". For example, a gDate in April selects index 4.
        ComboBoxMonth.SelectedIndex = Month(gDate)
        ComboBoxYear.Text = Year(gDate)
        txtCategory.Text = ""
        txtCategory.Tag = ""
        ' Date type index 0 makes Condition select the range from January through the chosen
        ' month; pay mode index 0 gives the positive-net-amount HAVING clause.
        ComboBoxDateType.SelectedIndex = 0
        ComboBoxPayMode.SelectedIndex = 0
        ' The branch defaults to the logged-in branch; a non-zero Tag adds a CBranch_Id clause in
        ' Condition.
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        ' The comparison is evaluated first, so the branch is taken only when Special_User is "Y".
        ' Such users may pick another branch, while everyone else gets a disabled, light-yellow
        ' box fixed to the global branch.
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
    ''' Runs a customer lookup seeded with the text in txtCategory and writes the chosen customer's
    ''' name and id back into that box. Customer_Log "N" restricts the search to active Sundry
    ''' Debtors of the current company or marked Common, "Y" restricts it to customers logged
    ''' against the current user, and any other value runs no lookup at all. Failures appear in a
    ''' message box.
    ''' </summary>
    Private Sub Customer_Help()
        Dim StrSearch As String = ""
        Dim objGblSearch As New clsGblSearch
        Dim udtGblCustomerType As New clsGblSearch.ELMEVEX_CustomerType

        Try
            If Trim(gblUserDet.Customer_Log) = "N" Then

                StrSearch += " and tc.Active = 'Y'"
                StrSearch += " and GroupName = 'Sundry Debtors'"
                StrSearch += " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
                udtGblCustomerType = objGblSearch.ELMEVEX_CustomerHelp(Trim(txtCategory.Text), StrSearch, "")
                ' When Ret is not True the box keeps its current text and Tag unchanged.
                If udtGblCustomerType.Ret = True Then
                    txtCategory.Text = Trim(udtGblCustomerType.Customer_Name)
                    txtCategory.Tag = Val(udtGblCustomerType.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then

                StrSearch = " Customer_Log = 'Y' "
                StrSearch += " and userID = " & Val(gblUserId)
                udtGblCustomerType = objGblSearch.ELMEVEX_CustomerandLogHelp(Trim(txtCategory.Text), StrSearch)
                If udtGblCustomerType.Ret = True Then
                    txtCategory.Text = Trim(udtGblCustomerType.Customer_Name)
                    txtCategory.Tag = Val(udtGblCustomerType.Customer_Id)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up product categories starting from the typed text with no extra filter. A pick sets
    ''' the description as the text and Category_Id as the Tag; Condition turns that Tag into a
    ''' C.Category_Id clause, and BtnChart uses it to choose between the per-category and overall
    ''' procedures.
    ''' </summary>
    Private Sub Category_Help()
        Dim StrSearch As String = ""
        Dim objGblSearch As New clsGblSearch
        Dim udtGblLedgerType As New clsGblSearch.ELMEVEX_ProductCategoryType

        Try
            udtGblLedgerType = objGblSearch.ELMEVEX_ProductCategoryHelp(Trim(txtCategory.Text), StrSearch)
            If udtGblLedgerType.Ret = True Then
                txtCategory.Text = Trim(udtGblLedgerType.Category_Description)
                txtCategory.Tag = Val(udtGblLedgerType.Category_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Company_Help()
        Dim StrSearch As String = ""
        Dim objGblSearch As New clsGblSearch
        Dim udtGblCompanyType As New clsGblSearch.ELMEVEX_CompanyType

        Try
            StrSearch += " and Active = 'Y'"
            udtGblCompanyType = objGblSearch.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), StrSearch)
            If udtGblCompanyType.Ret = True Then
                txtCompany.Text = Trim(udtGblCompanyType.Company_Name)
                txtCompany.Tag = Val(udtGblCompanyType.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds condition text from the current filters for the name given: "Wherecond" gives the row
    ''' filter and "GroupBycond" gives a HAVING clause on the net amount. Any other name returns an
    ''' empty string.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        StrCond = ""
        Select Case RptName

            ' Example: branch 3, no category, company 2, date type 0 and month index 4 produce "
            ' and CBranch_Id =  3 and H.Company_Id = 2 and  Month(Sales_Bill_Date) between 1 and 4
            ' and  Year(Sales_Bill_Date) = " followed by the year.
            Case "Wherecond"
                ' Val of an empty or non-numeric Tag is 0, so a cleared box drops its clause
                ' instead of failing. This first clause assigns with = rather than +=, which loses
                ' nothing because StrCond was reset just above.
                If Val(txtBranchName.Tag) <> 0 Then StrCond = " and CBranch_Id =  " & Val(txtBranchName.Tag)

                If Val(txtCategory.Tag) <> 0 Then StrCond += " and C.Category_Id = " & Val(txtCategory.Tag)

                If Val(txtCompany.Tag) <> 0 Then StrCond += " and H.Company_Id = " & Val(txtCompany.Tag)

                ' Date type 0 covers January through the chosen month; any other index covers that
                ' one month only. With month index 4 this gives "between 1 and 4" versus "= 4".
                If ComboBoxDateType.SelectedIndex = 0 Then
                    StrCond += " and  Month(Sales_Bill_Date) between " & Val(1) & " and " & Val(ComboBoxMonth.SelectedIndex)
                Else
                    StrCond += " and  month(Sales_Bill_Date) = " & Val(ComboBoxMonth.SelectedIndex)
                End If
                ' Val reads the year text up to its first non-numeric character, so text with no
                ' leading digits becomes 0.
                StrCond += " and  Year(Sales_Bill_Date) = " & Val(ComboBoxYear.Text)

            ' Pay mode 0 keeps groups whose net total is positive and 1 keeps those at zero or
            ' below; isnull makes a group with no amounts count as 0, so it falls in the second
            ' set. Any other index adds no clause.
            Case "GroupBycond"
                If ComboBoxPayMode.SelectedIndex = 0 Then
                    StrCond += " having isnull(sum(Net_Amount),0) > 0 "
                ElseIf ComboBoxPayMode.SelectedIndex = 1 Then
                    StrCond += " having isnull(sum(Net_Amount),0) <= 0 "
                End If
        End Select
        Condition = StrCond
    End Function

    ''' <summary>
    ''' Builds and opens the category-wise sales report. It reads the selected company's header for
    ''' the address, fetches the sales rows with the Wherecond text, stops at either empty result,
    ''' then loads the RDLC, sets its parameters, binds the first table and shows the viewer. Any
    ''' exception goes to a MsgBox and the viewer is not shown.
    ''' </summary>
    Private Function ProfitLossMonthWise()
        Try

            Dim Xmldocument As New Xml.XmlDocument
            Dim wovenService As New WovenServ.WovenService
            Dim sqlParam(0) As WovenServ.SqlParameter
            Dim sqlCmpParam As New WovenServ.SqlParameter
            Dim ReturnedResult As String
            Dim customDS As New DataSet
            Dim sqlParamWhereCond As New WovenServ.SqlParameter
            Dim sqlParamGroupByCond As New WovenServ.SqlParameter
            Dim sqlParamCurrency As New WovenServ.SqlParameter
            Dim sqlParamRate As New WovenServ.SqlParameter


            Dim dsCMPHeader As New DataSet
            ' The header procedure takes the selected company's id as a 64-bit integer; Val of an
            ' unset Tag sends 0.
            sqlCmpParam.ParameterName = "@Company_Id"
            sqlCmpParam.DbType = WovenServ.DbType.Int64
            sqlCmpParam.Value = Val(txtCompany.Tag)
            sqlParam = New WovenServ.SqlParameter() {sqlCmpParam}

            ' The XML the service returns is passed on as OuterXml text, which GetDataSet turns
            ' into a DataSet.
            ReturnedResult = wovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", sqlParam).OuterXml()
            dsCMPHeader = GetDataSet(ReturnedResult, "")
            ' The checks run in this order because each later one reads the object the earlier one
            ' confirmed: first not Nothing, then at least one table, then at least one row.
            If dsCMPHeader Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If dsCMPHeader.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If dsCMPHeader.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' Reads only the first header row and joins its trimmed fields as
            ' "Address1,Address2,City - Zip_Code, GSTIN : TNGST". This replaces the address built
            ' in the Activated handler.
            companyAddress = Trim(dsCMPHeader.Tables(0).Rows(0)("Address1")) + "," + Trim(dsCMPHeader.Tables(0).Rows(0)("Address2")) + "," + Trim(dsCMPHeader.Tables(0).Rows(0)("City")) + " - " + Trim(dsCMPHeader.Tables(0).Rows(0)("Zip_Code")) + ", GSTIN : " + Trim(dsCMPHeader.Tables(0).Rows(0)("TNGST"))

            sqlParamWhereCond.ParameterName = "@Wherecond"
            sqlParamWhereCond.DbType = WovenServ.DbType.String
            ' Condition reads the controls at this moment, so the report reflects the filters
            ' exactly as they stand when Show is clicked.
            sqlParamWhereCond.Value = Condition("Wherecond")
            sqlParam = New WovenServ.SqlParameter() {sqlParamWhereCond}
            ReturnedResult = wovenService.FillDatasetFromProcedure("USP_CategoryWiseSales_Report", sqlParam).OuterXml()

            customDS = GetDataSet(ReturnedResult, "")

            If customDS Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If customDS.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If customDS.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            Dim frmRptVwr As New frmRDLCReportViewer
            Dim RptPath As String
            ' The report definition is read from an RDLC folder under the application's startup
            ' folder, so the .rdlc file must be deployed alongside the executable.
            RptPath = System.Windows.Forms.Application.StartupPath & "\RDLC\CategorywiseSalesReport.rdlc"


            frmRptVwr.ReportViewer1.LocalReport.ReportPath = RptPath

            Dim rptCMPNAME As New Microsoft.Reporting.WinForms.ReportParameter()
            rptCMPNAME.Name = "CompanyName"
            ' The printed company name comes from the global company details, while the address
            ' comes from the header of the company held in txtCompany.Tag.
            rptCMPNAME.Values.Add(Trim(gblCompDet.Company))

            Dim rptCMPAddr As New Microsoft.Reporting.WinForms.ReportParameter()
            rptCMPAddr.Name = "CompanyAddress"
            rptCMPAddr.Values.Add(Trim(companyAddress))
            Dim rptYear As New Microsoft.Reporting.WinForms.ReportParameter()
            rptYear.Name = "Year"
            rptYear.Values.Add(Trim(ComboBoxYear.Text))
            ' Each of the twelve month parameters gets exactly one "True" or "False" string below.
            ' In both modes "False" marks exactly the months the Wherecond text includes, so the
            ' flags and the data cover the same range.
            Dim rptJanuary As New Microsoft.Reporting.WinForms.ReportParameter()
            rptJanuary.Name = "Jan"
            Dim rptFebruary As New Microsoft.Reporting.WinForms.ReportParameter()
            rptFebruary.Name = "Feb"
            Dim rptMarch As New Microsoft.Reporting.WinForms.ReportParameter()
            rptMarch.Name = "Mar"
            Dim rptApril As New Microsoft.Reporting.WinForms.ReportParameter()
            rptApril.Name = "Apr"
            Dim rptMay As New Microsoft.Reporting.WinForms.ReportParameter()
            rptMay.Name = "May"
            Dim rptJune As New Microsoft.Reporting.WinForms.ReportParameter()
            rptJune.Name = "Jun"
            Dim rptJuly As New Microsoft.Reporting.WinForms.ReportParameter()
            rptJuly.Name = "Jul"
            Dim rptAugust As New Microsoft.Reporting.WinForms.ReportParameter()
            rptAugust.Name = "Aug"
            Dim rptSeptember As New Microsoft.Reporting.WinForms.ReportParameter()
            rptSeptember.Name = "Sep"
            Dim rptOctober As New Microsoft.Reporting.WinForms.ReportParameter()
            rptOctober.Name = "Oct"
            Dim rptNovember As New Microsoft.Reporting.WinForms.ReportParameter()
            rptNovember.Name = "Nov"
            Dim rptDecember As New Microsoft.Reporting.WinForms.ReportParameter()
            rptDecember.Name = "Dec"

            ' Single-month mode: only the chosen month is "False". For example, index 3 sets Mar
            ' to "False" and the other eleven to "True". An index outside 1 to 12 adds no values.
            If ComboBoxDateType.SelectedIndex = 1 Then
                Select Case ComboBoxMonth.SelectedIndex
                    Case 1
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 2
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 3
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 4
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 5
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 6
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 7
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("False")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 8
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("False")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 9
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("False")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 10
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("False")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")

                    Case 11
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("False")
                        rptDecember.Values.Add("True")

                    Case 12
                        rptJanuary.Values.Add("True")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("False")
                End Select

            Else
                ' Cumulative mode, matching "between 1 and k": months 1 through k are "False" and
                ' later months "True". Index 3 gives Jan to Mar "False" and Apr to Dec "True",
                ' while index 12 makes all twelve "False".
                Select Case Val(ComboBoxMonth.SelectedIndex)
                    Case 1
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("True")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 2
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("True")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 3
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("True")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 4
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("True")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 5
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("True")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 6
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("True")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 7
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("False")
                        rptAugust.Values.Add("True")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 8
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("False")
                        rptAugust.Values.Add("False")
                        rptSeptember.Values.Add("True")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 9
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("False")
                        rptAugust.Values.Add("False")
                        rptSeptember.Values.Add("False")
                        rptOctober.Values.Add("True")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 10
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("False")
                        rptAugust.Values.Add("False")
                        rptSeptember.Values.Add("False")
                        rptOctober.Values.Add("False")
                        rptNovember.Values.Add("True")
                        rptDecember.Values.Add("True")
                    Case 11
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("False")
                        rptAugust.Values.Add("False")
                        rptSeptember.Values.Add("False")
                        rptOctober.Values.Add("False")
                        rptNovember.Values.Add("False")
                        rptDecember.Values.Add("True")
                    Case 12
                        rptJanuary.Values.Add("False")
                        rptFebruary.Values.Add("False")
                        rptMarch.Values.Add("False")
                        rptApril.Values.Add("False")
                        rptMay.Values.Add("False")
                        rptJune.Values.Add("False")
                        rptJuly.Values.Add("False")
                        rptAugust.Values.Add("False")
                        rptSeptember.Values.Add("False")
                        rptOctober.Values.Add("False")
                        rptNovember.Values.Add("False")
                        rptDecember.Values.Add("False")

                End Select
            End If

            ' SetParameters matches parameters by Name, so the order of this list does not matter.
            ' Every name must exist in the .rdlc, however, or the call throws, and the catch turns
            ' that into a message.
            Dim ParamList As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ParamList.Add(rptCMPNAME)
            ParamList.Add(rptCMPAddr)
            ParamList.Add(rptYear)
            ParamList.Add(rptJanuary)
            ParamList.Add(rptFebruary)
            ParamList.Add(rptMarch)
            ParamList.Add(rptApril)
            ParamList.Add(rptMay)
            ParamList.Add(rptJune)
            ParamList.Add(rptJuly)
            ParamList.Add(rptAugust)
            ParamList.Add(rptSeptember)
            ParamList.Add(rptOctober)
            ParamList.Add(rptNovember)
            ParamList.Add(rptDecember)

            ' The data source name has to equal the dataset name declared inside the report
            ' definition for the table to bind; only the first table of the result is passed.
            frmRptVwr.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ProfitLossMonthWiseDS_USP_MonthWise_ProfitLoss_Report", customDS.Tables(0)))

            frmRptVwr.ReportViewer1.LocalReport.SetParameters(ParamList)

            frmRptVwr.ShowInTaskbar = True
            frmRptVwr.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frmRptVwr.ReportViewer1.ZoomPercent = 100

            ' RefreshReport renders with the path, data and parameters set above. Show opens the
            ' viewer without blocking this form, so a new report can be run while an earlier one
            ' is still open.
            frmRptVwr.ReportViewer1.RefreshReport()
            frmRptVwr.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Runs each time the form gains focus. It joins Addr1, Addr2, then Addr3 directly followed by
    ''' Area, then City and Pincode, as "Addr1,Addr2,Addr3Area,City-Pincode".
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) + "," + Trim(gblCompDet.Addr2) + "," + Trim(gblCompDet.Addr3) + Trim(gblCompDet.Area) + "," + Trim(gblCompDet.City) + "-" + Trim(gblCompDet.Pincode)
    End Sub
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub
    ''' <summary>
    ''' Closes without the confirmation that Button3 asks for; FormClosing still runs.
    ''' </summary>
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Requires non-empty company text and a month index other than 0 before building the report.
    ''' It checks the company Text, whereas BtnChart checks the id in the Tag.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click

        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
        Else
            If Val(ComboBoxMonth.SelectedIndex) = 0 Then
                MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
                ComboBoxMonth.Focus()
            Else
                Call ProfitLossMonthWise()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancel resets every filter through Init, including the company and branch taken from the
    ''' global details.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Call Init()
    End Sub

    ''' <summary>
    ''' Builds an F2 key event and hands it to the category box's key handler, so clicking the label
    ''' opens the same category lookup as pressing F2.
    ''' </summary>
    Private Sub LabelCustomerName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCategory.Click
        Dim eKey As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextBoxCustomer_KeyDown(sender, eKey)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategory.KeyDown

        ' Enter opens the lookup as well, so pressing Enter in the box starts a search rather than
        ' moving to the next control.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Call Category_Help()

        End If
    End Sub

    ''' <summary>
    ''' When the box is emptied the Tag is cleared too. Val then gives 0, so Condition drops the
    ''' category clause and the chart uses the overall procedure.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCategory.KeyUp
        If Len(txtCategory.Text) = 0 Then
            txtCategory.Text = ""
            txtCategory.Tag = ""
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

        End If
    End Sub

    ''' <summary>
    ''' Clearing the company text clears its Tag as well, so Condition drops the company clause and
    ''' BtnChart asks for a company again.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Charts the same filtered sales. It needs a company id and a month, picks the per-category or
    ''' overall procedure from the category Tag, and applies an extra zero-totals check to
    ''' single-row results. The dataset and month index then go to FormBarChart_Category.
    ''' </summary>
    Private Sub BtnChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnChart.Click

        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
        Else
            If Val(ComboBoxMonth.SelectedIndex) = 0 Then
                MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
                ComboBoxMonth.Focus()
            Else
                Dim strSQL As String
                Dim Xmldocument As New Xml.XmlDocument
                Dim wovenService As New WovenServ.WovenService
                Dim sqlParam(0) As WovenServ.SqlParameter
                Dim sqlCmpParam As New WovenServ.SqlParameter
                Dim ReturnedResult As String
                Dim customDS As New DataSet
                Dim objChart = New FormBarChart_Category
                Dim sqlParamWhereCond As New WovenServ.SqlParameter
                Dim sqlParamGroupByCond As New WovenServ.SqlParameter
                Dim sqlParamCurrency As New WovenServ.SqlParameter
                Dim sqlParamRate As New WovenServ.SqlParameter

                sqlParamWhereCond.ParameterName = "@Wherecond"
                sqlParamWhereCond.DbType = WovenServ.DbType.String
                sqlParamWhereCond.Value = Condition("Wherecond")
                sqlParam = New WovenServ.SqlParameter() {sqlParamWhereCond}
                ' With a category chosen the per-category procedure runs; otherwise the _Overall
                ' procedure receives the same condition text, which then has no C.Category_Id
                ' clause.
                If Val(txtCategory.Tag) <> 0 Then
                    ReturnedResult = wovenService.FillDatasetFromProcedure("USP_CategoryWiseSales_Report", sqlParam).OuterXml()
                Else
                    ReturnedResult = wovenService.FillDatasetFromProcedure("USP_CategoryWiseSales_Report_Overall", sqlParam).OuterXml()

                End If
                customDS = GetDataSet(ReturnedResult, "")

                If customDS Is Nothing Then
                    MsgBox("Records Not Found")
                    Exit Sub
                Else
                    If customDS.Tables.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Sub
                    Else
                        If customDS.Tables(0).Rows.Count = 0 Then
                            MsgBox("Records Not Found")
                            Exit Sub
                        End If
                        ' With exactly one row, both Select calls can only match that same row, so
                        ' a row whose STotal and PTotal text are both '0.00' counts as no data.
                        ' With two or more rows this check is skipped even when every total is
                        ' zero.
                        If customDS.Tables(0).Rows.Count = 1 Then
                            Dim drstart() As DataRow = customDS.Tables(0).Select("STotal='0.00'")
                            Dim drend() As DataRow = customDS.Tables(0).Select("PTotal='0.00'")
                            If drstart.Length <> 0 And drend.Length <> 0 Then
                                MsgBox("Records Not Found")
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                ' The month index reaches the chart as an integer 1 to 12, since 0 was rejected
                ' above.
                objChart.ShowChart(customDS, CInt(Val(ComboBoxMonth.SelectedIndex)))
                objChart.Show()
            End If
        End If

    End Sub

    Private Sub GroupBoxDateSelection_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxDateSelection.Enter

    End Sub

    ''' <summary>
    ''' Asks the question in Global_StrCloseMessage and closes only on Yes; the DialogResult is held
    ''' in an Object and compared late-bound.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim conformclose As Object
        conformclose = MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If conformclose = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Minimizes the form; the SizeChanged handler then switches the border to the tool-window
    ''' style.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Uses the same F2 event as the category label to open the branch lookup. lblBranchName is
    ''' disabled together with the box for users who are not special, so only special users reach
    ''' the lookup this way.
    ''' </summary>
    Private Sub lblBranchName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBranchName.Click
        Dim eKey As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtBranchName_KeyDown(sender, eKey)
    End Sub

    ''' <summary>
    ''' Lists the branches of the current global company (gblCompId) matching the typed text and
    ''' writes the chosen name and id into txtBranchName; the Tag feeds the CBranch_Id clause.
    ''' </summary>
    Private Sub Branch_Help()
        Dim StrSearch As String = ""
        Dim objGblSearch As New clsGblSearch
        Dim udtGbELMEVEX_CompanyBranchType As New clsGblSearch.ELMEVEX_CompanyBranchType

        Try
            StrSearch += " And TCM.Company_Id= " & Val(gblCompId)
            udtGbELMEVEX_CompanyBranchType = objGblSearch.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), StrSearch)
            If udtGbELMEVEX_CompanyBranchType.Ret = True Then
                txtBranchName.Text = Trim(udtGbELMEVEX_CompanyBranchType.Branch_Name)
                txtBranchName.Tag = Val(udtGbELMEVEX_CompanyBranchType.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub txtBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyDown

        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Call Branch_Help()

        End If
    End Sub

    ''' <summary>
    ''' An emptied branch box sets its Tag to 0, so Condition adds no branch clause and the results
    ''' cover every branch.
    ''' </summary>
    Private Sub txtBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyUp

        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
        End If

    End Sub

    ''' <summary>
    ''' Escape closes the form. A form-level KeyDown sees keys typed into child controls only when
    ''' KeyPreview is enabled on the form.
    ''' </summary>
    Private Sub FormCategoryWiseReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every close path, whether Exit, Escape or Button3, ends here. The closing event args and the
    ''' form title are handed to Esc_FormClosing.
    ''' </summary>
    Private Sub FormCategoryWiseReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Minimizing switches to a tool-window border and returning to Normal restores the sizable
    ''' border; a maximized form keeps whichever border it had.
    ''' </summary>
    Private Sub FormCategoryWiseReport_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
