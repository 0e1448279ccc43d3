' Lets the user pick a company, an optional branch and customer, a month and a year, and a
' cumulative-or-single-month mode, then shows month-wise profit and loss either as an RDLC report
' or as a bar chart. Condition turns the form's fields into one filter string. Both the report
' path and the chart path pass that string as the @Wherecond parameter to a stored procedure
' through the WovenService web service, and GetDataSet turns the XML reply into a DataSet. The
' report path first loads the company header to build the address line, then loads the report rows
' and sets twelve month flags that follow the chosen month range. Ids picked through the F2/Enter
' search helpers are kept in each text box's Tag, and emptying a box clears its Tag so that filter
' drops out.
Imports System.Xml
Imports System.Web
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
Public Class FormProfitLossMonthWise
    ''' <summary>
    ''' Holds the filter text from the last Condition call. Condition empties it first, so nothing
    ''' carries over from one call to the next.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Address line shown on the report. Activation fills it from the global company record, and
    ''' ProfitLossMonthWise replaces it with the header procedure's address before building the
    ''' report parameters, so the report shows the second form.
    ''' </summary>
    Dim companyAddress As String

    ''' <summary>
    ''' Resets the form and presets the company to the logged-in one. Runs on Load and again from
    ''' the Cancel button.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' The company id goes in Tag. Condition and the chart button read the Tag rather than the
        ' text, so the two must be set together.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub
    ''' <summary>
    ''' Puts every filter back to its starting value.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        ' The month combo's index doubles as the month number: index 1 is January and index 12 is
        ' December. Index 0 is not a month, and both the report and chart buttons refuse it.
        ' Starting on Month(gDate) preselects the current month.
        ComboBoxMonth.SelectedIndex = Month(gDate)
        ComboBoxYear.Text = Year(gDate)
        TextBoxCustomer.Text = ""
        TextBoxCustomer.Tag = ""
        ' Date type 0 means a cumulative range from January up to the chosen month. Any other
        ' index means the chosen month alone; see Condition.
        ComboBoxDateType.SelectedIndex = 0
        ComboBoxPayMode.SelectedIndex = 0
        ' The branch defaults to the logged-in branch, with its id kept in Tag.
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        ' Special users get an editable branch field and can search for another branch. Other
        ' users get the field and its label disabled and locked to their own branch.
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
    ''' Opens the customer search and, when a pick is returned, writes the name to the text box and
    ''' the id to its Tag. The user's Customer_Log flag chooses between two searches. With 'N' it
    ''' searches active Sundry Debtors ledgers of the current company or those marked common; with
    ''' 'Y' it uses the log-based search limited to the current user. Any other flag value opens no
    ''' search. Errors are shown in a message box.
    ''' </summary>
    Private Sub Customer_Help()
        Dim str As String = ""
        Dim clsSearch As New clsGblSearch
        Dim ELMEVEX_CustomerType As New clsGblSearch.ELMEVEX_CustomerType
        Try
            If Trim(gblUserDet.Customer_Log) = "N" Then
                str = str & " and tc.Active = 'Y'"
                str = str & " and GroupName = 'Sundry Debtors'"
                ' Val keeps the company id numeric inside the filter text, and Common=1 also
                ' admits ledgers shared across companies.
                str = str & " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
                ELMEVEX_CustomerType = clsSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), str, "")
                ' The text and Tag are replaced only when Ret is true; otherwise both keep their
                ' previous values.
                If ELMEVEX_CustomerType.Ret Then
                    TextBoxCustomer.Text = Trim(ELMEVEX_CustomerType.Customer_Name)
                    TextBoxCustomer.Tag = Val(ELMEVEX_CustomerType.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                ' This branch starts the filter fresh, without a leading ' and', and passes it to
                ' a different search routine than the 'N' branch.
                str = " Customer_Log = 'Y' "
                str = str & " and userID = " & Val(gblUserId)
                ELMEVEX_CustomerType = clsSearch.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), str)
                If ELMEVEX_CustomerType.Ret Then
                    TextBoxCustomer.Text = Trim(ELMEVEX_CustomerType.Customer_Name)
                    TextBoxCustomer.Tag = Val(ELMEVEX_CustomerType.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the company search over active companies and, when Ret is true, copies the chosen name
    ''' and id into the company box and its Tag.
    ''' </summary>
    Private Sub Company_Help()
        Dim Str As String = ""
        Dim Search As New clsGblSearch
        Dim ELMEVEX_CompanyType As New clsGblSearch.ELMEVEX_CompanyType
        Dim Id As String

        Try
            Str = Str & " and Active = 'Y'"
            ELMEVEX_CompanyType = Search.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), Str)
            If ELMEVEX_CompanyType.Ret = True Then
                TextBoxCompany.Text = Trim(ELMEVEX_CompanyType.Company_Name)
                TextBoxCompany.Tag = Val(ELMEVEX_CompanyType.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the filter text sent to the stored procedures. With "Wherecond" it appends the
    ''' branch, customer and company id filters in that order, then the month filter and the year
    ''' filter. Every piece begins with ' and', so the result is a run of conjunctions, not a full
    ''' WHERE clause. With "GroupBycond" it returns a HAVING clause picked by the pay-mode combo.
    ''' Any other name returns an empty string.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' StrCond is a form field, so clearing it here keeps one call's filter out of the next.
        StrCond = ""

        Select Case RptName
            Case "Wherecond"
                ' The branch filter comes first and starts the string. The customer and company
                ' filters below are appended after it.
                If Val(txtBranchName.Tag <> 0) Then
                    StrCond = " and CBranch_Id =  " & Val(txtBranchName.Tag)
                End If

                ' Val of an empty Tag is 0, so a cleared customer box adds no customer filter. The
                ' company check below works the same way.
                If (Val(TextBoxCustomer.Tag) <> 0) Then
                    StrCond = StrCond & " and H.Customer_Id = " & Val(TextBoxCustomer.Tag)
                End If
                If (Val(TextBoxCompany.Tag) <> 0) Then
                    StrCond = StrCond & " and H.Company_Id = " & Val(TextBoxCompany.Tag)
                End If
                ' Worked example with month index 4: date type 0 yields ' and
                ' Month(Sales_Bill_Date) between 1 and 4', which covers January to April. Date
                ' type 1 yields ' and  month(Sales_Bill_Date) = 4', which covers April only.
                If ComboBoxDateType.SelectedIndex = 0 Then
                    StrCond = StrCond & " and  Month(Sales_Bill_Date) between " & Val(1) & " and " & Val(ComboBoxMonth.SelectedIndex)
                Else
                    StrCond = StrCond & " and  month(Sales_Bill_Date) = " & Val(ComboBoxMonth.SelectedIndex)
                End If
                ' The year filter is always added, so both month modes stay within the single year
                ' taken from the year box.
                StrCond = StrCond & " and  Year(Sales_Bill_Date) = " & Val(ComboBoxYear.Text)
            ' Starts from the empty string set above, so the result holds only the HAVING clause.
            ' Pay-mode index 0 keeps groups whose net amount sum is above zero, and index 1 keeps
            ' those at or below zero. Any other index returns an empty string.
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
    ''' Builds and opens the RDLC report. It first calls the company header procedure to get the
    ''' address line, then calls the month-wise procedure filtered by Condition("Wherecond"). At
    ''' either step, a missing DataSet, no tables or no rows shows 'Records Not Found' and stops
    ''' before any viewer is created. Any exception is shown in a message box.
    ''' </summary>
    Private Function ProfitLossMonthWise()
        Try
            Dim xmlDoc As New XmlDocument
            Dim xmlNode As XmlNode
            Dim objService As New WovenServ.WovenService
            Dim SqlPara() As WovenServ.SqlParameter
            Dim xmlstr As String = ""
            Dim dsTemp As New DataSet
            Dim ParamWherecond As New WovenServ.SqlParameter
            Dim Paramcomp As New WovenServ.SqlParameter
            Dim Paramledrno As New WovenServ.SqlParameter
            Dim fromdt As New WovenServ.SqlParameter
            Dim todate As New WovenServ.SqlParameter
            Dim branch As New WovenServ.SqlParameter
            Dim mission As String
            Dim MyTable As DataTable
            Dim srno As Integer = 0
            Dim headname As String = ""
            Dim part As String = ""

            Dim dsCom As New DataSet
            ' The header procedure is keyed by the company Tag, so a company picked in the search
            ' drives the address. CompanyName below comes from the global company record.
            Paramcomp.ParameterName = "@Company_Id"
            Paramcomp.DbType = WovenServ.DbType.Int64
            Paramcomp.Value = Val(TextBoxCompany.Tag)
            SqlPara = {Paramcomp}
            xmlstr = objService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", SqlPara).OuterXml
            dsCom = GetDataSet(xmlstr, "")
            ' All three checks must pass before Rows(0) is read below, since that indexing needs
            ' at least one table and one row.
            If dsCom Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If dsCom.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If dsCom.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' Example: Address1 'A', Address2 'B', City 'C', Zip_Code 'Z' and TNGST 'G' give
            ' 'A,B,C - Z, GSTIN : G'. This overwrites the value set on activation.
            companyAddress = Trim((dsCom.Tables(0).Rows(0).Item("Address1"))) & "," &
                Trim((dsCom.Tables(0).Rows(0).Item("Address2"))) & "," &
                Trim((dsCom.Tables(0).Rows(0).Item("City"))) & " - " &
                Trim((dsCom.Tables(0).Rows(0).Item("Zip_Code"))) & ", GSTIN : " &
                Trim((dsCom.Tables(0).Rows(0).Item("TNGST")))

            ParamWherecond.ParameterName = "@Wherecond"
            ParamWherecond.DbType = WovenServ.DbType.String
            ' The whole filter travels as one string parameter, built fresh from the current form
            ' values.
            ParamWherecond.Value = Condition("Wherecond")
            SqlPara = {ParamWherecond}
            xmlstr = objService.FillDatasetFromProcedure("USP_MonthWise_ProfitLoss_Report", SqlPara).OuterXml
            dsTemp = GetDataSet(xmlstr, "")
            If dsTemp Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If dsTemp.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If dsTemp.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If

            ' Each click creates a new viewer window, and it is shown non-modally, so several
            ' reports can be open at once.
            Dim frmReportViewer As New frmRDLCReportViewer
            ' The report layout is loaded from an RDLC folder beside the executable.
            Dim reportPath As String = Application.StartupPath & "\RDLC\MonthWiseProfitLoss.rdlc"
            frmReportViewer.ReportViewer1.LocalReport.ReportPath = reportPath

            Dim parm As New ReportParameter
            parm.Name = "CompanyName"
            parm.Values.Add(Trim(gblCompDet.Company))

            Dim parm2 As New ReportParameter
            parm2.Name = "CompanyAddress"
            parm2.Values.Add(Trim(companyAddress))

            Dim parmaoutputYear As New ReportParameter
            parmaoutputYear.Name = "Year"
            parmaoutputYear.Values.Add(Trim(Me.ComboBoxYear.Text))

            ' One parameter per month, named Jan to Dec. Each gets exactly one value below, "True"
            ' or "False", depending on the month mode and the chosen month.
            Dim Param1 As New ReportParameter
            Param1.Name = "Jan"
            Dim Param2 As New ReportParameter
            Param2.Name = "Feb"
            Dim Param3 As New ReportParameter
            Param3.Name = "Mar"
            Dim Param4 As New ReportParameter
            Param4.Name = "Apr"
            Dim Param5 As New ReportParameter
            Param5.Name = "May"
            Dim Param6 As New ReportParameter
            Param6.Name = "Jun"
            Dim Param7 As New ReportParameter
            Param7.Name = "Jul"
            Dim Param8 As New ReportParameter
            Param8.Name = "Aug"
            Dim Param9 As New ReportParameter
            Param9.Name = "Sep"
            Dim Param10 As New ReportParameter
            Param10.Name = "Oct"
            Dim Param11 As New ReportParameter
            Param11.Name = "Nov"
            Dim Param12 As New ReportParameter
            Param12.Name = "Dec"

            ' Single-month mode: only the chosen month gets "False" and the other eleven get
            ' "True". For month index 3, Mar is "False" and every other month is "True". This
            ' matches the single-month filter from Condition.
            If ComboBoxDateType.SelectedIndex = 1 Then
                Select Case ComboBoxMonth.SelectedIndex
                    Case 1
                        Param1.Values.Add("False")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 2
                        Param1.Values.Add("True")
                        Param2.Values.Add("False")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 3
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("False")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 4
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("False")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 5
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("False")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 6
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("False")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 7
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("False")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 8
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("False")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 9
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("False")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 10
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("False")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 11
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("False")
                        Param12.Values.Add("True")
                    Case 12
                        Param1.Values.Add("True")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("False")
                End Select
            Else
                ' Cumulative mode: every month from January up to the chosen one gets "False", and
                ' later months get "True". For index 3, Jan, Feb and Mar are "False" and Apr to
                ' Dec are "True"; for 12, all are "False". Index 0 matches no case, but the Show
                ' Report button refuses it before this runs.
                Select Case Val(ComboBoxMonth.SelectedIndex)
                    Case 1
                        Param1.Values.Add("False")
                        Param2.Values.Add("True")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 2
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("True")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 3
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("True")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 4
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("True")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 5
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("True")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 6
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("False")
                        Param7.Values.Add("True")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 7
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("False")
                        Param7.Values.Add("False")
                        Param8.Values.Add("True")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 8
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("False")
                        Param7.Values.Add("False")
                        Param8.Values.Add("False")
                        Param9.Values.Add("True")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 9
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("False")
                        Param7.Values.Add("False")
                        Param8.Values.Add("False")
                        Param9.Values.Add("False")
                        Param10.Values.Add("True")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 10
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("False")
                        Param7.Values.Add("False")
                        Param8.Values.Add("False")
                        Param9.Values.Add("False")
                        Param10.Values.Add("False")
                        Param11.Values.Add("True")
                        Param12.Values.Add("True")
                    Case 11
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("False")
                        Param7.Values.Add("False")
                        Param8.Values.Add("False")
                        Param9.Values.Add("False")
                        Param10.Values.Add("False")
                        Param11.Values.Add("False")
                        Param12.Values.Add("True")
                    Case 12
                        Param1.Values.Add("False")
                        Param2.Values.Add("False")
                        Param3.Values.Add("False")
                        Param4.Values.Add("False")
                        Param5.Values.Add("False")
                        Param6.Values.Add("False")
                        Param7.Values.Add("False")
                        Param8.Values.Add("False")
                        Param9.Values.Add("False")
                        Param10.Values.Add("False")
                        Param11.Values.Add("False")
                        Param12.Values.Add("False")
                End Select
            End If
            ' All fifteen parameters are passed together: company name, address, year and the
            ' twelve month flags.
            Dim parms As New List(Of ReportParameter)
            parms.Add(parm)
            parms.Add(parm2)
            parms.Add(parmaoutputYear)
            parms.Add(Param1)
            parms.Add(Param2)
            parms.Add(Param3)
            parms.Add(Param4)
            parms.Add(Param5)
            parms.Add(Param6)
            parms.Add(Param7)
            parms.Add(Param8)
            parms.Add(Param9)
            parms.Add(Param10)
            parms.Add(Param11)
            parms.Add(Param12)


            ' The data source name must match the dataset name defined in the RDLC file, or the
            ' report cannot bind the procedure's rows.
            Dim datasource = New ReportDataSource("ProfitLossMonthWiseDS_USP_MonthWise_ProfitLoss_Report", dsTemp.Tables(0))
            frmReportViewer.ReportViewer1.LocalReport.DataSources.Add(datasource)
            ' The data source and parameters are attached before RefreshReport, which renders the
            ' report with them.
            frmReportViewer.ReportViewer1.LocalReport.SetParameters(parms)
            frmReportViewer.ShowInTaskbar = True
            ' Opens in print layout, zoomed to page width.
            frmReportViewer.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            frmReportViewer.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            frmReportViewer.ReportViewer1.ZoomPercent = 100
            frmReportViewer.ReportViewer1.RefreshReport()
            frmReportViewer.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Runs on every activation, including when focus comes back from a report or chart window.
    ''' Each time, it rebuilds companyAddress from the global company record.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," &
         Trim(gblCompDet.Addr2) & "," &
         Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," &
         Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
        ' The window turns orange whenever the global ReportType is anything other than "R".
        ' Nothing here sets the color back.
        If Trim(ReportType) <> "R" Then
            Me.BackColor = Color.Orange
        End If
    End Sub
    Private Sub FormDCReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Requires non-blank company text and a real month (index 1 to 12) before building the report.
    ''' This checks the company text, while the chart button checks the company Tag.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Sub
        End If
        If Val(ComboBoxMonth.SelectedIndex) = 0 Then
            MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
            ComboBoxMonth.Focus()
            Exit Sub
        End If
        ProfitLossMonthWise()
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub
    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the customer box, reusing its key handler to
    ''' open the search.
    ''' </summary>
    Private Sub LabelCustomerName_Click(sender As Object, e As EventArgs) Handles LabelCustomerName.Click
        Dim keyEventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Me.TextBoxCustomer_KeyDown(sender, keyEventArgs)
    End Sub
    ''' <summary>
    ''' F2 or Enter opens the customer search.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Customer_Help()
        End If
    End Sub
    ''' <summary>
    ''' Once the box is emptied, the Tag is cleared too, so Condition drops the customer filter.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If (Len(TextBoxCustomer.Text) = 0) Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDateType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clicking this label runs the company search as if F2 had been pressed in the company box.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Dim keyEventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Me.TextBoxCompany_KeyDown(sender, keyEventArgs)
    End Sub

    Private Sub TextBoxCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Company_Help()
        End If
    End Sub
    ''' <summary>
    ''' Blank or whitespace-only text clears the company id. That drops the company filter from
    ''' Condition and makes the chart button refuse to run.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Shows the month-wise data as a bar chart instead of the report. It requires a company id in
    ''' Tag and a month index from 1 to 12, and builds the same filter as the report. With a
    ''' customer selected it calls the report's procedure; without one it calls the _N procedure.
    ''' The DataSet and the month index are passed to FormBarChart.ShowChart, and the chart window
    ''' opens non-modally.
    ''' </summary>
    Private Sub BtnChart_Click(sender As Object, e As EventArgs) Handles BtnChart.Click
        If Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Sub
        End If
        If Val(ComboBoxMonth.SelectedIndex) = 0 Then
            MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
            ComboBoxMonth.Focus()
            Exit Sub
        End If
        Dim xmlstr As String
        Dim xmlDoc As New XmlDocument
        Dim xmlNode As XmlNode
        Dim objService As New WovenServ.WovenService
        Dim SqlPara() As WovenServ.SqlParameter
        Dim dsTemp As New DataSet
        Dim ParamWherecond As New WovenServ.SqlParameter
        Dim Paramcomp As New WovenServ.SqlParameter
        Dim Paramledrno As New WovenServ.SqlParameter
        Dim fromdt As New WovenServ.SqlParameter
        Dim todate As New WovenServ.SqlParameter
        Dim branch As New WovenServ.SqlParameter
        Dim mission As String
        Dim MyTable As DataTable
        Dim ColumnName As String
        Dim ColName As String
        Dim srno As Integer = 0
        Dim singlecolwidth As Double
        Dim colpostion As Integer
        Dim headname As String = ""
        Dim part As String = ""
        Dim dsCom As New DataSet
        Dim SalesEngg_FableCostNotFound As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim FormBarChart As New FormBarChart

        ParamWherecond.ParameterName = "@Wherecond"
        ParamWherecond.DbType = WovenServ.DbType.String
        ParamWherecond.Value = Condition("Wherecond")
        SqlPara = {ParamWherecond}
        If Val(TextBoxCustomer.Tag) <> 0 Then
            xmlstr = objService.FillDatasetFromProcedure("USP_MonthWise_ProfitLoss_Report", SqlPara).OuterXml
        Else
            xmlstr = objService.FillDatasetFromProcedure("USP_MonthWise_ProfitLoss_Report_N", SqlPara).OuterXml
        End If
        dsTemp = GetDataSet(xmlstr, "")
        ' Same three-level empty check as the report path. Any failure stops before the chart
        ' window is shown.
        If dsTemp Is Nothing Then
            MsgBox("Records Not Found")
            Exit Sub
        Else
            If dsTemp.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            Else
                If dsTemp.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Sub
                End If
            End If
        End If

        ' The month index is passed as an integer, the same 1 to 12 value the filter used.
        FormBarChart.ShowChart(dsTemp, CInt(Val(ComboBoxMonth.SelectedIndex)))
        FormBarChart.Show()
    End Sub

    Private Sub GroupBoxDateSelection_Enter(sender As Object, e As EventArgs) Handles GroupBoxDateSelection.Enter

    End Sub

    ''' <summary>
    ''' Asks for confirmation with the shared close message and closes only on Yes.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Clicking the branch label runs the branch search as if F2 had been pressed. ClearText
    ''' disables this label for non-special users, and a disabled label raises no Click.
    ''' </summary>
    Private Sub lblBranchName_Click(sender As Object, e As EventArgs) Handles lblBranchName.Click
        Dim keyEventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Me.txtBranchName_KeyDown(sender, keyEventArgs)
    End Sub
    ''' <summary>
    ''' Opens the branch search, limited to branches of the current company. When Ret is true, it
    ''' stores the chosen name and id.
    ''' </summary>
    Private Sub Branch_Help()
        Dim str As String = ""
        Dim Search As New clsGblSearch
        Dim ELMEVEX_CompanyBranchType As New clsGblSearch.ELMEVEX_CompanyBranchType
        Dim Id As String

        Try
            str = str & " And TCM.Company_Id= " & Val(gblCompId)
            ELMEVEX_CompanyBranchType = Search.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), str)
            If ELMEVEX_CompanyBranchType.Ret = True Then
                txtBranchName.Text = Trim(ELMEVEX_CompanyBranchType.Branch_Name)
                txtBranchName.Tag = Val(ELMEVEX_CompanyBranchType.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub txtBranchName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Branch_Help()
        End If
    End Sub
    ''' <summary>
    ''' Emptying the box resets the branch id in Tag to 0.
    ''' </summary>
    Private Sub txtBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyUp
        If (Len(txtBranchName.Text) = 0) Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, and the close then goes through the FormClosing handler below.
    ''' </summary>
    Private Sub FormProfitLossMonthWise_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every close, whether from Exit, Escape or the window frame, is handed to the shared
    ''' Esc_FormClosing along with this form and its title.
    ''' </summary>
    Private Sub FormProfitLossMonthWise_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' A minimized window gets the tool-window border and a restored window gets the normal sizable
    ''' border. A maximized window keeps whatever border it had.
    ''' </summary>
    Private Sub FormProfitLossMonthWise_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

End Class
End Namespace
