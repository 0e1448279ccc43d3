' Collects a company, an optional customer, a month or fiscal-year range, a customer type and a
' pay-mode choice, then shows a month-wise sales register from an RDLC file in a separate viewer
' window. Load_FinancialYear fills the hidden fiscal-year list, and Init seeds the fields from
' gblCompDet and gDate. The customer and company boxes open search dialogs on F2 or Enter and keep
' the chosen id in their Tag. On ShowReport, SalesRegisterMonthWise reads the company address
' through one stored procedure, passes the SQL fragments from Condition to a second procedure, and
' binds its first table to the report. Fifteen text flags, computed from the date type and month,
' travel with the data and mark which months the query covered; an empty or zero Tag drops that
' filter.
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic
Imports System.Xml
Imports ELMEVEX.WovenServ


Namespace ELMEVEX
Public Class FormZeroSales
    ''' <summary>
    ''' Scratch buffer for Condition. It is emptied at the start of every call, so each fragment
    ''' stands alone, and each result is copied into an SqlParameter right after the call.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Address text for the report header. The Activated handler sets it from gblCompDet, and
    ''' SalesRegisterMonthWise replaces it with the address read from the header procedure before
    ''' the report uses it.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>
    ''' Puts the form back to its starting state. ClearText resets the filters, then the company is
    ''' taken from gblCompDet so a report can run without opening the company search.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' Val turns the global id into a number. Condition later treats 0 as "no company filter".
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)

    End Sub
    ''' <summary>
    ''' Resets every filter to its default. The month list is used so that the index equals the
    ''' month number and index 0 means none chosen, which is why ShowReport rejects 0.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        ' DatePart gives 1 to 12 for the month of gDate, and that value is used directly as the
        ' list index. The year box receives the year as text.
        ComboBoxMonth.SelectedIndex = DatePart(DateInterval.Month, CDate(gDate))
        ComboBoxYear.Text = DatePart(DateInterval.Year, CDate(gDate))
        TextBoxCustomer.Text = ""
        ' An empty Tag makes Val return 0, which Condition reads as no customer filter.
        TextBoxCustomer.Tag = ""
        ' Date type index 0 is the "month 1 to selected month" range, pay mode index 0 adds the
        ' HAVING clause, and type index 0 means all types.
        ComboBoxDateType.SelectedIndex = 0
        ComboBoxPayMode.SelectedIndex = 0
        ComboBoxType.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Opens the customer search and, on a pick, writes the name into the text box and the numeric
    ''' id into its Tag. The list searched depends on gblUserDet.Customer_Log. With 'N' it searches
    ''' customers by type, activity, company and group; with 'Y' it searches rows whose userID
    ''' equals gblUserId; any other value opens no search. The typed text is passed as the starting
    ''' search term.
    ''' </summary>
    Private Sub Customer_Help()
        Dim condstr As String = ""
        Dim HelpSearch As New clsGblSearch
        Dim CustTmp As New clsGblSearch.ELMEVEX_CustomerType
        Try
            If Trim(gblUserDet.Customer_Log) = "N" Then

                ' ReportType is a global outside this form. 'R' in any case excludes type B
                ' customers, and every other value excludes type A.
                If UCase(ReportType) = "R" Then
                    condstr = condstr & " And tc.Type<>'B' "
                Else
                    condstr = condstr & " And tc.Type<>'A' "
                End If
                ' Each fragment begins with And, so the string only extends a condition and is not
                ' a complete WHERE clause on its own.
                condstr = condstr & " and tc.Active = 'Y'"
                ' Rows of the chosen company, or rows flagged Common=1, qualify. With no company
                ' id, Val gives 0, so only common rows can match.
                condstr = condstr & " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "
                condstr = condstr & " and GroupName = 'Sundry Debtors'"
                ' The search returns a record whose Ret flag says whether a row was picked; the
                ' fields change only when it is True.
                CustTmp = HelpSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), condstr, "")
                If CustTmp.Ret = True Then
                    TextBoxCustomer.Text = Trim(CustTmp.Customer_Name)
                    ' Storing the id as a number lets the Val(Tag) checks in Condition see a
                    ' non-zero value.
                    TextBoxCustomer.Tag = Val(CustTmp.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                ' This branch builds a fresh condition with no leading And, unlike the 'N' branch,
                ' and passes it to a different search routine.
                condstr = " Customer_Log = 'Y' "
                condstr = condstr & " and userID = " & Val(gblUserId)
                CustTmp = HelpSearch.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), condstr)
                If CustTmp.Ret = True Then
                    TextBoxCustomer.Text = Trim(CustTmp.Customer_Name)
                    TextBoxCustomer.Tag = Val(CustTmp.Customer_Id)
                End If
            End If
        Catch ex As Exception
            ' A failing search is reported in a message box and the rest of the handler is
            ' skipped.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the company search with the typed text as the start term, limited to active companies.
    ''' On a pick it stores the name and the numeric id in TextBoxCompany.
    ''' </summary>
    Private Sub Company_Help()
        Dim condstr As String
        condstr = ""
        Dim HelpSearch As New clsGblSearch
        Dim CustTmp As New clsGblSearch.ELMEVEX_CompanyType
        Try
            condstr = condstr & " and Active = 'Y'"
            CustTmp = HelpSearch.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), condstr)
            If CustTmp.Ret = True Then
                TextBoxCompany.Text = Trim(CustTmp.Company_Name)
                TextBoxCompany.Tag = Val(CustTmp.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Returns a SQL fragment for one of the three procedure inputs named by RptName, built from
    ''' the current form state; an unknown name returns an empty string. Numbers pass through Val,
    ''' so an empty Tag becomes 0, and fragments are joined as plain text. Example: no customer,
    ''' company 5, date type 0, month index 4, type index 0 and year Y give ' and SBH.Company_Id = 5
    ''' and  month(Sales_Bill_Date) between 1 and 4 and Year(Sales_Bill_Date) = Y'.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        StrCond = ""
        Select Case RptName
            Case "Wherecond"
                If Val(TextBoxCustomer.Tag) <> 0 Then
                    StrCond = " and cm.Customer_Id = " & Val(TextBoxCustomer.Tag)
                End If
                If Val(TextBoxCompany.Tag) <> 0 Then
                    StrCond = StrCond & " and SBH.Company_Id = " & Val(TextBoxCompany.Tag)
                End If
                ' Date type 0 covers month 1 through the selected month, and index 1 covers only
                ' that month. Any other index switches to a fiscal-year match.
                If ComboBoxDateType.SelectedIndex = 0 Then  'Between Month
                    StrCond = StrCond & " and  month(Sales_Bill_Date) between " & Val(1) & " and " & Val(ComboBoxMonth.SelectedIndex)
                ElseIf ComboBoxDateType.SelectedIndex = 1 Then 'On Month
                    StrCond = StrCond & " and month(Sales_Bill_Date) = " & Val(ComboBoxMonth.SelectedIndex)
                Else
                    ' Fiscal-year mode filters on the string chosen in CmbFiscalYear, quoted as
                    ' text, and skips the calendar-year filter below.
                    StrCond = StrCond & " and  SBH.Fiscal_Year = '" & CmbFiscalYear.SelectedValue & "'"
                End If
                ' Type index 0 means all types. Otherwise the visible text of the list is compared
                ' with CM.Type.
                If ComboBoxType.SelectedIndex <> 0 Then
                    StrCond = StrCond & " and  CM.Type = '" & ComboBoxType.Text & "'"
                End If
                ' The year applies to both month modes, so a between range stays inside one
                ' calendar year.
                If ComboBoxDateType.SelectedIndex <> 2 Then
                    StrCond = StrCond & " and Year(Sales_Bill_Date) = " & Val(ComboBoxYear.Text)
                End If
            ' Picks a HAVING clause on the summed Net_Amount, counting a null sum as 0. Pay-mode
            ' indices 0 and 1 both yield the same clause, which keeps only groups whose total is
            ' zero or less; any other index returns an empty string.
            Case "GroupBycond"
                If ComboBoxPayMode.SelectedIndex = 0 Then
                    StrCond = StrCond & " having isnull(sum(Net_Amount),0) <= 0 "
                ElseIf ComboBoxPayMode.SelectedIndex = 1 Then
                    StrCond = StrCond & " having isnull(sum(Net_Amount),0) <= 0 "
                End If
            ' This fragment has no leading and. It is empty when no company id is set.
            Case "COMPANYCOND"
                If Val(TextBoxCompany.Tag) <> 0 Then
                    StrCond = StrCond & "  CM.Company_Id = " & Val(TextBoxCompany.Tag)
                End If
        End Select
        ' The result also stays in StrCond until the next call resets it.
        Return StrCond
    End Function
    ''' <summary>
    ''' Builds and shows the report in three stages. It reads the company address from the header
    ''' procedure, runs the register procedure with the Condition fragments, then sets the month
    ''' flags and opens a new viewer window. Any empty result shows 'Records Not Found' and jumps to
    ''' Exitheader, skipping the later stages. Declared as a Function without a return type, it
    ''' never assigns a result, and its caller ignores it.
    ''' </summary>
    Private Function SalesRegisterMonthWise()
        Try
            Dim xmlDoc As New XmlDocument
            Dim buildService As New WovenService
            Dim param() As SqlParameter
            Dim ds As New DataSet
            Dim Arr_Param As New SqlParameter
            Dim Arr_Param1 As New SqlParameter
            Dim Wherecond As New SqlParameter
            Dim GroupBycond As New SqlParameter
            Dim COMPANYCOND As New SqlParameter
            Dim Rptds As New DataSet
            Dim nodeResult As String
            ' The header procedure takes only the company id, sent as a 64-bit integer.
            Arr_Param1.ParameterName = "@Company_Id"
            Arr_Param1.DbType = DbType.Int64
            Arr_Param1.Value = Val(TextBoxCompany.Tag)
            param = {Arr_Param1}
            ' The service returns an XML node. GetDataSet turns its OuterXml text back into a
            ' DataSet.
            nodeResult = buildService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            Rptds = GetDataSet(nodeResult, "")
            ' Three checks run in order: no DataSet, no tables, no rows. Each one stops the method
            ' before the address row is read, so Rows(0) below always exists.
            If Rptds Is Nothing Then
                MsgBox("Records Not Found")
                GoTo Exitheader
            End If
            If Rptds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                GoTo Exitheader
            End If
            If Rptds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                GoTo Exitheader
            End If

            ' The address fields come from the first row only, joined as 'Address1,Address2,City -
            ' Zip_Code'. This overwrites the value the Activated handler set.
            companyAddress = Trim(Rptds.Tables(0).Rows(0).Item("Address1")) & "," & Trim(Rptds.Tables(0).Rows(0).Item("Address2")) & "," & Trim(Rptds.Tables(0).Rows(0).Item("City")) & " - " & Trim(Rptds.Tables(0).Rows(0).Item("Zip_Code"))
            Wherecond.ParameterName = "@Wherecond"
            Wherecond.DbType = DbType.String
            ' Condition is called three times, and each call resets StrCond. The fragments
            ' therefore reflect the form state at this moment.
            Wherecond.Value = Condition("Wherecond")
            GroupBycond.ParameterName = "@GroupBycond"
            GroupBycond.DbType = DbType.String
            GroupBycond.Value = Condition("GroupBycond")
            ' Arr_Param1 is reused here. After the header call it is renamed and retyped as a
            ' string to carry the company fragment, and the param array is rebuilt with all three
            ' inputs.
            Arr_Param1.ParameterName = "@COMPANYCOND"
            Arr_Param1.DbType = DbType.String
            Arr_Param1.Value = Condition("COMPANYCOND")
            param = {Wherecond, GroupBycond, Arr_Param1}
            ' The register procedure receives the three fragments as strings, in the order
            ' Wherecond, GroupBycond, COMPANYCOND.
            nodeResult = buildService.FillDatasetFromProcedure("USP_MonthWise_SalesRegister_Report", param).OuterXml
            ds = GetDataSet(nodeResult, "")
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                GoTo Exitheader
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                GoTo Exitheader
            End If
            ' These are the same three checks on the register result. Only its first table is
            ' bound to the report.
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                GoTo Exitheader
            End If
            Dim frm As New frmRDLCReportViewer
            Dim rptFile As String
            ' The report definition is loaded from an RDLC folder under the application's start-up
            ' directory, so the file must sit there at run time.
            rptFile = System.Windows.Forms.Application.StartupPath & "\RDLC\MonthWiseSalesRegisterZeroSales.rdlc"
            frm.ReportViewer1.LocalReport.ReportPath = rptFile
            Dim paramCompanyName As New ReportParameter
            paramCompanyName.Name = "CompanyName"
            ' The name is taken from gblCompDet, not from TextBoxCompany. The address comes from
            ' the company id held in the text box's Tag.
            paramCompanyName.Values.Add(Trim(gblCompDet.Company))
            Dim paramCompanyAddress As New ReportParameter
            paramCompanyAddress.Name = "CompanyAddress"
            paramCompanyAddress.Values.Add(Trim(companyAddress))
            Dim paramYear As New ReportParameter
            paramYear.Name = "Year"
            ' Year is the raw text of the year box. It is sent even in fiscal-year mode, where the
            ' query does not use it.
            paramYear.Values.Add(Trim((ComboBoxYear.Text)))

            ' Fifteen flag parameters follow: Jan to Dec, then Jan1, Feb1 and Mar1. Each receives
            ' one value, 'True' or 'False' as text, in the branches below.
            Dim ReportParameterJan As New ReportParameter
            ReportParameterJan.Name = "Jan"
            Dim ReportParameterFeb As New ReportParameter
            ReportParameterFeb.Name = "Feb"
            Dim ReportParameterMar As New ReportParameter
            ReportParameterMar.Name = "Mar"
            Dim ReportParameterApr As New ReportParameter
            ReportParameterApr.Name = "Apr"
            Dim ReportParameterMay As New ReportParameter
            ReportParameterMay.Name = "May"
            Dim ReportParameterJun As New ReportParameter
            ReportParameterJun.Name = "Jun"
            Dim ReportParameterJul As New ReportParameter
            ReportParameterJul.Name = "Jul"
            Dim ReportParameterAug As New ReportParameter
            ReportParameterAug.Name = "Aug"
            Dim ReportParameterSep As New ReportParameter
            ReportParameterSep.Name = "Sep"
            Dim ReportParameterOct As New ReportParameter
            ReportParameterOct.Name = "Oct"
            Dim ReportParameterNov As New ReportParameter
            ReportParameterNov.Name = "Nov"
            Dim ReportParameterDec As New ReportParameter
            ReportParameterDec.Name = "Dec"


            Dim ReportParameterJan1 As New ReportParameter
            ReportParameterJan1.Name = "Jan1"
            Dim ReportParameterFeb1 As New ReportParameter
            ReportParameterFeb1.Name = "Feb1"
            Dim ReportParameterMar1 As New ReportParameter
            ReportParameterMar1.Name = "Mar1"
            ' In on-month mode, only the selected month is 'False' and the other fourteen flags
            ' are 'True'. Example: index 3 sets Mar to False and all others to True, matching
            ' month(Sales_Bill_Date) = 3 in Condition.
            If ComboBoxDateType.SelectedIndex = 1 Then
                ' An index outside 1 to 12 matches no case and leaves all fifteen flags without a
                ' value.
                Select Case ComboBoxMonth.SelectedIndex
                    Case 1
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 2
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 3
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 4
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 5
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 6
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 7
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("False")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 8
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("False")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 9
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("False")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 10
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("False")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 11
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("False")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 12
                        ReportParameterJan.Values.Add("True")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("False")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                End Select
            ElseIf ComboBoxDateType.SelectedIndex = 0 Then
                ' In between mode, months 1 through the selected month are 'False' and later
                ' months are 'True', so the False flags mark the same range 1 to n that Condition
                ' queries. Example: index 4 gives Jan to Apr False and May to Dec True. Jan1, Feb1
                ' and Mar1 stay True in every case.
                Select Case Val(ComboBoxMonth.SelectedIndex)
                    Case 1
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("True")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")
                    Case 2
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("True")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")
                    Case 3
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("True")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")
                    Case 4
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("True")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")
                    Case 5
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("True")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")
                    Case 6
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("True")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")
                    Case 7
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("False")
                        ReportParameterAug.Values.Add("True")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")
                    Case 8
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("False")
                        ReportParameterAug.Values.Add("False")
                        ReportParameterSep.Values.Add("True")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 9
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("False")
                        ReportParameterAug.Values.Add("False")
                        ReportParameterSep.Values.Add("False")
                        ReportParameterOct.Values.Add("True")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 10
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("False")
                        ReportParameterAug.Values.Add("False")
                        ReportParameterSep.Values.Add("False")
                        ReportParameterOct.Values.Add("False")
                        ReportParameterNov.Values.Add("True")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 11
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("False")
                        ReportParameterAug.Values.Add("False")
                        ReportParameterSep.Values.Add("False")
                        ReportParameterOct.Values.Add("False")
                        ReportParameterNov.Values.Add("False")
                        ReportParameterDec.Values.Add("True")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                    Case 12
                        ReportParameterJan.Values.Add("False")
                        ReportParameterFeb.Values.Add("False")
                        ReportParameterMar.Values.Add("False")
                        ReportParameterApr.Values.Add("False")
                        ReportParameterMay.Values.Add("False")
                        ReportParameterJun.Values.Add("False")
                        ReportParameterJul.Values.Add("False")
                        ReportParameterAug.Values.Add("False")
                        ReportParameterSep.Values.Add("False")
                        ReportParameterOct.Values.Add("False")
                        ReportParameterNov.Values.Add("False")
                        ReportParameterDec.Values.Add("False")
                        ReportParameterJan1.Values.Add("True")
                        ReportParameterFeb1.Values.Add("True")
                        ReportParameterMar1.Values.Add("True")

                End Select
            Else
                ' Any other date type, which is fiscal-year mode, sets Jan, Feb and Mar to 'True'
                ' and the twelve flags Apr through Mar1 to 'False', whatever month is selected.
                ReportParameterJan.Values.Add("True")
                ReportParameterFeb.Values.Add("True")
                ReportParameterMar.Values.Add("True")
                ReportParameterApr.Values.Add("False")
                ReportParameterMay.Values.Add("False")
                ReportParameterJun.Values.Add("False")
                ReportParameterJul.Values.Add("False")
                ReportParameterAug.Values.Add("False")
                ReportParameterSep.Values.Add("False")
                ReportParameterOct.Values.Add("False")
                ReportParameterNov.Values.Add("False")
                ReportParameterDec.Values.Add("False")
                ReportParameterJan1.Values.Add("False")
                ReportParameterFeb1.Values.Add("False")
                ReportParameterMar1.Values.Add("False")
            End If
            ' SetParameters takes the whole list at once and matches parameters by name. Every
            ' name here must exist in the RDLC, or LocalReport raises an error that the Catch
            ' below shows.
            Dim paramlist As New List(Of ReportParameter)()
            paramlist.Add(paramCompanyName)
            paramlist.Add(paramCompanyAddress)
            paramlist.Add(paramYear)
            paramlist.Add(ReportParameterJan)
            paramlist.Add(ReportParameterFeb)
            paramlist.Add(ReportParameterMar)
            paramlist.Add(ReportParameterApr)
            paramlist.Add(ReportParameterMay)
            paramlist.Add(ReportParameterJun)
            paramlist.Add(ReportParameterJul)
            paramlist.Add(ReportParameterAug)
            paramlist.Add(ReportParameterSep)
            paramlist.Add(ReportParameterOct)
            paramlist.Add(ReportParameterNov)
            paramlist.Add(ReportParameterDec)
            paramlist.Add(ReportParameterJan1)
            paramlist.Add(ReportParameterFeb1)
            paramlist.Add(ReportParameterMar1)
            ' This data source name must equal the dataset name defined inside
            ' MonthWiseSalesRegisterZeroSales.rdlc for the report to bind the table.
            frm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("MonthwiseSalesRegisterzerosales_USP_MonthWise_SalesRegister_Report", ds.Tables(0)))
            frm.ReportViewer1.LocalReport.SetParameters(paramlist)
            frm.ShowInTaskbar = True
            frm.ReportViewer1.ZoomMode = ZoomMode.Percent
            frm.ReportViewer1.ZoomPercent = 100
            ' RefreshReport renders with the source and parameters set above. Show opens the
            ' viewer without blocking, so each click opens another window.
            frm.ReportViewer1.RefreshReport()
            frm.Show()
        Catch ex As Exception
            ' Errors from the service, the data conversion or the report viewer end up here as a
            ' plain message.
            MsgBox(ex.Message)
        End Try
' Every 'Records Not Found' exit jumps here, past the viewer code.
Exitheader:
    End Function
    ''' <summary>
    ''' Recomputes companyAddress from gblCompDet each time the form is activated. Addr3 and Area
    ''' are joined with no separator between them.
    ''' </summary>
    Private Sub FormDCReport_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    ''' <summary>
    ''' Order matters here. Init runs first, then the fiscal-year list is bound, and only then is
    ''' its text set to gblFiscalYear, because binding a DataSource resets the selection to the
    ''' first item. The list stays hidden until date type 2 is picked.
    ''' </summary>
    Private Sub FormDCReport_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Init()
        Load_FinancialYear()
        CmbFiscalYear.Text = gblFiscalYear
        CmbFiscalYear.Visible = False
    End Sub
    ''' <summary>
    ''' Fills CmbFiscalYear with a range around gblFiscalYear, which must contain exactly one
    ''' hyphen. For start S and end E, the list has ten entries 'S-10 - S-9' through 'S-1 - S', then
    ''' the original string unchanged, then eleven entries 'E - E+1' through 'E+10 - E+11', for 22
    ''' items in all.
    ''' </summary>
    Private Sub Load_FinancialYear()
        Dim fiscalYear As String = gblFiscalYear

        ' Split the string by hyphen
        Dim years As String() = fiscalYear.Split("-"c)

        ' Ensure the split resulted in two parts
        If years.Length = 2 Then
            ' Parse years as integers
            Dim startYear As Integer = Integer.Parse(years(0))
            ' Integer.Parse allows surrounding spaces, so input with spaces around the hyphen
            ' parses. Non-numeric parts throw a FormatException, which this method does not catch.
            Dim endYear As Integer = Integer.Parse(years(1))

            ' Create lists for the past and future years
            Dim yearList As New List(Of String)
            ' The loop ends at S-1, so the last generated entry before the given year is 'S-1 -
            ' S'.
            For i As Integer = startYear - 10 To startYear - 1
                yearList.Add(i.ToString() & " - " & (i + 1).ToString())
            Next

            ' Add the given fiscal year
            yearList.Add(fiscalYear)

            ' The loop starts at E, so the first entry after the given year is 'E - E+1'.
            ' Generated entries use ' - ' with spaces, while the given string keeps its stored
            ' form; Condition sends whichever entry is selected as it is.
            For i As Integer = endYear To endYear + 10
                yearList.Add(i.ToString() & " - " & (i + 1).ToString())
            Next

            ' Bind the list to the combo box
            CmbFiscalYear.DataSource = yearList
        Else
            ' With any other hyphen count the combo is left unbound.
            MessageBox.Show("Invalid years string format.")
        End If
    End Sub
    Private Sub ButtonExit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates before running the report: a company name must be present and a month index other
    ''' than 0 must be chosen. The month check also applies in fiscal-year mode, where the month is
    ''' not used.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the text is checked. The company id in Tag is whatever the last search or Init set.
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            GoTo ExitHandler
        End If
        If Val(ComboBoxMonth.SelectedIndex) = 0 Then
            MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
            ComboBoxMonth.Focus()
            GoTo ExitHandler
        End If
        ' This is reached only when both checks pass; the GoTo jumps skip it.
        SalesRegisterMonthWise()

ExitHandler:
    End Sub

    ''' <summary>
    ''' Cancel restores the defaults by re-running Init, including the company from gblCompDet.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    ''' <summary>
    ''' Clicking the label reuses the text box's key handler by passing a made-up F2 press, so both
    ''' routes open the same search.
    ''' </summary>
    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        Dim eventargs As New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, eventargs)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        ' F2 or Enter opens the search, with whatever is typed as the starting term.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' When the box is emptied, the Tag is cleared too, so Condition drops the customer filter
        ' instead of keeping the previous id.
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' The fiscal-year list is shown only for date type 2, the index that Condition treats as
    ''' fiscal-year mode.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 2 Then
            CmbFiscalYear.Visible = True
        Else
            CmbFiscalYear.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This works the same way as the customer label: a made-up F2 press opens the company search.
    ''' </summary>
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
        Dim eventargs As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, eventargs)
    End Sub

    Private Sub TextBoxCompany_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    ''' <summary>
    ''' Blanking the company also clears its id, and ShowReport then stops the run because the text
    ''' is empty.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(sender As System.Object, e As System.EventArgs) Handles LabelNameError.Click

    End Sub

    Private Sub TextBoxCompany_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxCompany.TextChanged

    End Sub
End Class
End Namespace
