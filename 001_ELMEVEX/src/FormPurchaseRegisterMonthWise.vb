' Windows form that builds a month-wise purchase register per supplier, shown either in the form's
' own grid or as an RDLC report. Company, branch and supplier are picked through search dialogs,
' and each dialog stores the chosen id in its text box's Tag; month, year, date type and pay mode
' come from combo boxes. Condition turns these choices into SQL fragments, and both
' ButtonLoad_Click and PurchaseRegisterMonthWise send them to the same stored procedure through
' the web service, after first fetching the company header. ButtonLoad_Click writes the rows plus
' a totals row into GridDetails, using the shared month-total fields. PurchaseRegisterMonthWise
' sends the rows with per-month True/False flags to a new report viewer form. Date type 0 covers
' January through the chosen month and date type 1 only the chosen month, and the grid columns and
' report flags both follow that choice.
Imports System.Data.SqlClient
Imports System.Xml
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms


Namespace ELMEVEX
Public Class FormPurchaseRegisterMonthWise
    ''' <summary>
    ''' Shared buffer for Condition. Every call clears it first and returns the finished fragment,
    ''' so a caller must take the return value before calling again. Each load path does this by
    ''' assigning the result straight to a parameter's Value.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Company address for the report header. Activated fills it from gblCompDet whenever the form
    ''' gains focus. Both load paths then overwrite it with the address fetched for the selected
    ''' company, so the report gets the fetched value.
    ''' </summary>
    Dim companyAddress As String

    ''' <summary>
    ''' Grid column numbers for GridDetails, counted from 1: supplier name in 1, January to December
    ''' in 2 to 13, and the row total in 14. COLTol also becomes MaxCols. The fill loop, the totals
    ''' row and every column-hiding case address cells only through these constants.
    ''' </summary>
    Const COLSupName As Integer = 1
    Const COLJan As Integer = 2
    Const COLFeb As Integer = 3
    Const COLMar As Integer = 4
    Const COLApl As Integer = 5
    Const COLMay As Integer = 6
    Const COLJun As Integer = 7
    Const COLJly As Integer = 8
    Const COLAug As Integer = 9
    Const COLSep As Integer = 10
    Const COLOct As Integer = 11
    Const COLNov As Integer = 12
    Const COLDec As Integer = 13
    Const COLTol As Integer = 14

    ''' <summary>
    ''' Running column totals for the grid. ButtonLoad_Click adds each row's month values and its
    ''' Total into them, writes them to the totals row, then sets them back to zero; clearItems also
    ''' zeroes them. Example: two suppliers with January amounts 100 and 250 leave JanT at 350 when
    ''' the totals row is written.
    ''' </summary>
    Dim JanT As Decimal = 0
    Dim FebT As Decimal = 0
    Dim MarT As Decimal = 0
    Dim AplT As Decimal = 0
    Dim MayT As Decimal = 0
    Dim JunT As Decimal = 0
    Dim JlyT As Decimal = 0
    Dim AugT As Decimal = 0
    Dim SepT As Decimal = 0
    Dim OctT As Decimal = 0
    Dim NovT As Decimal = 0
    Dim DecT As Decimal = 0
    Dim Tot As Decimal = 0


    ''' <summary>
    ''' Restores the default filters, then defaults the company to the session company in
    ''' gblCompDet. The id goes into Tag because Condition and the header lookup read the id from
    ''' Tag, not from the text. Runs on Load and again on Cancel.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Puts every filter back to its default and decides whether the branch can be changed by this
    ''' user.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        ' The month combo index equals the month number, and both load paths reject index 0, so
        ' this preselects the month of gDate. The year defaults to the year of gDate.
        ComboBoxMonth.SelectedIndex = Month(gDate)
        ComboBoxYear.Text = Year(gDate)
        TextBoxCustomer.Text = ""
        ' An empty Tag means no supplier filter: Val of an empty string is 0, and Condition skips
        ' a 0 id.
        TextBoxCustomer.Tag = ""
        ComboBoxDateType.SelectedIndex = 0
        ComboBoxPayMode.SelectedIndex = 0

        ' Branch defaults to the session branch, with its id in Tag for the Branch_Id filter.
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)

        ' Only a user whose Special_User flag equals "Y" may pick another branch. Every other user
        ' keeps the default branch in a disabled, light-yellow field with its caption disabled, so
        ' the branch search can't be opened by key or click.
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
    ''' Opens the shared search dialog for suppliers, seeded with whatever is typed in the box. A
    ''' pick writes the name and id into TextBoxCustomer, and Condition later filters
    ''' SBH.Supplier_Id by that id. Errors from the search are shown as a warning and leave the box
    ''' as it was.
    ''' </summary>
    Private Sub Customer_Help()
        Dim STR As String = ""
        Dim SearchObj As clsGblSearch = New clsGblSearch()
        Dim gblELMEVEX_Customer As New clsGblSearch.ELMEVEX_CustomerType

        ' Extra WHERE text for the search, each piece starting with " and ". It offers only active
        ' parties in the Sundry Creditors group that belong to the session company from gblCompId
        ' or are flagged common. The session company is used here, not the company chosen in
        ' TextBoxCompany.
        STR = STR & " and tc.Active = 'Y'"
        STR = STR & " and GroupName = 'Sundry Creditors'"
        STR = STR & " and (Company_Id =" & Val(gblCompId) & " or Common=1) "


        Try
            ' Only a result whose Ret is True updates the box; any other result leaves both text
            ' and Tag untouched.
            gblELMEVEX_Customer = SearchObj.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), STR, "")
            If gblELMEVEX_Customer.Ret = True Then
                TextBoxCustomer.Text = Trim(gblELMEVEX_Customer.Customer_Name)
                TextBoxCustomer.Tag = Val(gblELMEVEX_Customer.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern as the supplier search, but for companies, and only active ones are offered. A
    ''' pick sets both text and Tag; the Tag feeds the company filter and the company-header lookup.
    ''' </summary>
    Private Sub Company_Help()
        Dim STR As String = ""
        Dim SearchObj As clsGblSearch = New clsGblSearch()
        Dim gblELMEVEX_Company As New clsGblSearch.ELMEVEX_CompanyType
        Try
            STR = STR & " and Active = 'Y'"
            gblELMEVEX_Company = SearchObj.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), STR)
            If gblELMEVEX_Company.Ret = True Then
                TextBoxCompany.Text = Trim(gblELMEVEX_Company.Company_Name)
                TextBoxCompany.Tag = Val(gblELMEVEX_Company.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one SQL fragment for the register procedure, chosen by RptName. "Wherecond" returns a
    ''' chain of " and ..." clauses for branch, supplier, company, month range and year.
    ''' "GroupBycond" returns a HAVING clause from the pay mode, and any other name returns an empty
    ''' string. Example: branch 3, supplier 17, company 2, date type 0 and month 4 give " and
    ''' Branch_Id =  3 and SBH.Supplier_Id = 17 and SBH.Company_Id = 2", then the "between 1 and 4"
    ''' month clause, then " and  Year(PurDate) = " followed by the year.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' Clearing first keeps the GroupBycond call from inheriting the WHERE text built by the
        ' call just before it.
        StrCond = ""
        Select Case RptName
            Case "Wherecond"
                ' The branch clause is added when the branch Tag holds a non-zero id. Branch_Id
                ' carries no table alias, unlike the supplier and company columns below.
                If Val(txtBranchName.Tag <> 0) <> 0 Then
                    StrCond = " and Branch_Id =  " & Val(txtBranchName.Tag)
                End If
                ' Ids are written into the SQL text through Val, so whatever the Tag holds becomes
                ' a number, and 0 (empty Tag) means the filter is left out.
                If Val(TextBoxCustomer.Tag) <> 0 Then
                    StrCond = StrCond & " and SBH.Supplier_Id = " & Val(TextBoxCustomer.Tag)
                End If

                If Val(TextBoxCompany.Tag) <> 0 Then
                    StrCond = StrCond & " and SBH.Company_Id = " & Val(TextBoxCompany.Tag)
                End If

                ' Date type 0 is cumulative: month 4 gives "between 1 and 4", January to April.
                ' The month number is turned into text by convert and then compared with numbers.
                ' SQL Server converts it back to int for that comparison, because int outranks
                ' varchar.
                If ComboBoxDateType.SelectedIndex = 0 Then
                    StrCond = StrCond & " and  convert(varchar(10),month(PurDate),112) between " & Val(1) & " and " & Val(ComboBoxMonth.SelectedIndex)
                Else
                    ' Any other date type keeps only the chosen month; for example, month 4 gives
                    ' "= 4".
                    StrCond = StrCond & " and  convert(varchar(10),month(PurDate),112) = " & Val(ComboBoxMonth.SelectedIndex)

                End If

                ' The year always applies. Val of the combo text gives 0 if the text isn't
                ' numeric.
                StrCond = StrCond & " and  Year(PurDate) = " & Val(ComboBoxYear.Text)


            Case "GroupBycond"
                ' Pay mode 0 keeps suppliers whose summed Net_Amount is above zero, and pay mode 1
                ' keeps those at zero or below. Any other index adds no HAVING clause, so every
                ' group is kept.
                If ComboBoxPayMode.SelectedIndex = 0 Then
                    StrCond = StrCond + " having isnull(sum(Net_Amount),0) > 0 "
                ElseIf ComboBoxPayMode.SelectedIndex = 1 Then
                    StrCond = StrCond + " having isnull(sum(Net_Amount),0) <= 0 "
                End If

        End Select

        Return StrCond

    End Function

    ''' <summary>
    ''' Report path behind ButtonShowReport_Click. It fetches the company header, runs the register
    ''' procedure with both Condition fragments, and opens a new frmRDLCReportViewer with the rows
    ''' plus header, year and per-month parameters. An empty result at either step shows "Records
    ''' Not Found" and stops before any viewer is created. Exceptions are shown in a message box.
    ''' </summary>
    Private Function PurchaseRegisterMonthWise()
        Try

            Dim Str As String
            Dim Xmldoc As XmlDocument
            Dim ObjWS As WovenServ.WovenService
            Dim Parm1, Parm2, Parm3, Parm4 As WovenServ.SqlParameter
            Dim Parms() As WovenServ.SqlParameter
            Dim Ds As DataSet

            Dim Parm0, Parm5 As WovenServ.SqlParameter


            Xmldoc = New XmlDocument
            ' A new service proxy and new parameter objects are made on every call, so nothing
            ' carries over between reports except the form's fields.
            ObjWS = New WovenServ.WovenService
            Ds = New DataSet
            Parm1 = New WovenServ.SqlParameter
            Parm2 = New WovenServ.SqlParameter
            Parm3 = New WovenServ.SqlParameter
            Parm4 = New WovenServ.SqlParameter
            Parm5 = New WovenServ.SqlParameter
            Parm0 = New WovenServ.SqlParameter
            Dim DsCompanyHds As New DataSet

            'GET COMPNAY ADDRESS
            Parm2.ParameterName = "@Company_Id"
            ' The company id is read from Tag, not from the text the caller validated; Val gives 0
            ' for an empty Tag.
            Parm2.DbType = WovenServ.DbType.Int64
            Parm2.Value = Val(TextBoxCompany.Tag)
            Parms = New WovenServ.SqlParameter() {Parm2}
            ' The web service returns the procedure result as XML, and its OuterXml text is handed
            ' to GetDataSet to become a DataSet.
            Str = ObjWS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Parms).OuterXml
            DsCompanyHds = GetDataSet(Str, "")
            ' Three checks in order guard against no DataSet, no table and no row, so Rows(0)
            ' below is read only when a row exists. Exit Try leaves the block and the function
            ' ends without opening a report.
            If DsCompanyHds Is Nothing Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Try
            ElseIf DsCompanyHds.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Try
            ElseIf DsCompanyHds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Try
            Else
                ' Header address in the form "Address1,Address2,City - Zip_Code, GSTIN : "
                ' followed by TNGST, read from the first row only. It replaces whatever Activated
                ' put into companyAddress.
                companyAddress = Trim(DsCompanyHds.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DsCompanyHds.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DsCompanyHds.Tables(0).Rows(0).Item("City")) _
                                 & " - " & Trim(DsCompanyHds.Tables(0).Rows(0).Item("Zip_Code")) & ", GSTIN : " & Trim(DsCompanyHds.Tables(0).Rows(0).Item("TNGST"))


            End If


            ' Both fragments come from Condition at call time, so they reflect the filters as they
            ' are when the button is pressed.
            Parm1.ParameterName = "@Wherecond"
            Parm1.DbType = WovenServ.DbType.String
            Parm1.Value = Condition("Wherecond")

            Parm5.ParameterName = "@GroupBycond"
            Parm5.DbType = WovenServ.DbType.Double
            Parm5.Value = Condition("GroupBycond")

            ' Parms is rebuilt so this call sends only the two condition parameters, not the
            ' company id used for the header.
            Parms = New WovenServ.SqlParameter() {Parm1, Parm5}

            Str = ObjWS.FillDatasetFromProcedure("USP_MonthWise_PurchaseRegister_Report", Parms).OuterXml
            Ds = GetDataSet(Str, "")

            ' An empty result also clears the grid and totals through clearItems, so an earlier
            ' grid load doesn't stay on screen next to the message.
            If Ds Is Nothing Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItems()
                Exit Try
            ElseIf Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItems()
                Exit Try
            ElseIf Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItems()
                Exit Try
            End If


            ' A new viewer form is created on each call and shown without blocking, so several
            ' reports can be open at once.
            Dim objReportForm As New frmRDLCReportViewer
            ' The report definition is read from an RDLC folder beside the executable.
            Dim ReportPath As String = Application.StartupPath & "\RDLC\MonthWisePurchaseRegister.rdlc"
            Dim rptParamCompanyName As New ReportParameter
            Dim rptParamCompanyAddress As New ReportParameter
            Dim rptParamYear As New ReportParameter

            Dim rptParamJan As New ReportParameter
            Dim rptParamFeb As New ReportParameter
            Dim rptParamMar As New ReportParameter
            Dim rptParamApr As New ReportParameter
            Dim rptParamMay As New ReportParameter
            Dim rptParamJun As New ReportParameter
            Dim rptParamJul As New ReportParameter
            Dim rptParamAug As New ReportParameter
            Dim rptParamSep As New ReportParameter
            Dim rptParamOct As New ReportParameter
            Dim rptParamNov As New ReportParameter
            Dim rptParamDec As New ReportParameter

            objReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath

            ' The company name comes from the session company in gblCompDet, while the address
            ' comes from the company chosen on the form.
            rptParamCompanyName.Name = "CompanyName"
            rptParamCompanyName.Values.Add(Trim(gblCompDet.Company))


            rptParamCompanyAddress.Name = "CompanyAddress"
            rptParamCompanyAddress.Values.Add(Trim(companyAddress))


            ' Year is passed as the combo text. Jan to Dec get their names here and one "True" or
            ' "False" value each below.
            rptParamYear.Name = "Year"
            rptParamYear.Values.Add(Trim(ComboBoxYear.Text))
            rptParamJan.Name = "Jan"
            rptParamFeb.Name = "Feb"
            rptParamMar.Name = "Mar"
            rptParamApr.Name = "Apr"
            rptParamMay.Name = "May"
            rptParamJun.Name = "Jun"
            rptParamJul.Name = "Jul"
            rptParamAug.Name = "Aug"
            rptParamSep.Name = "Sep"
            rptParamOct.Name = "Oct"
            rptParamNov.Name = "Nov"
            rptParamDec.Name = "Dec"

            ' Date type 1, single month: only the chosen month gets "False" and the other eleven
            ' get "True". Example: month 3 sends Mar False and every other month True. The months
            ' set to "False" are the same months that ButtonLoad_Click leaves visible (ColHidden
            ' False) for this choice.
            If ComboBoxDateType.SelectedIndex = 1 Then
                Select Case ComboBoxMonth.SelectedIndex
                    Case 1
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 2
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 3
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 4
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 5
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 6
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 7
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("False")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 8
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("False")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 9
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("False")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 10
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("False")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 11
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("False")
                        rptParamDec.Values.Add("True")
                    Case 12
                        rptParamJan.Values.Add("True")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("False")
                End Select
            Else
                ' Cumulative mode: January through the chosen month get "False" and later months
                ' get "True". Example: month 4 sends Jan to Apr False and May to Dec True, and
                ' month 12 sends all twelve False. Month 0 matches no case, but
                ' ButtonShowReport_Click rejects it before this runs.
                Select Case Val(ComboBoxMonth.SelectedIndex)
                    Case 1
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("True")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 2
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("True")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 3
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("True")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 4
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("True")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 5
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("True")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 6
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("True")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 7
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("False")
                        rptParamAug.Values.Add("True")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 8
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("False")
                        rptParamAug.Values.Add("False")
                        rptParamSep.Values.Add("True")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 9
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("False")
                        rptParamAug.Values.Add("False")
                        rptParamSep.Values.Add("False")
                        rptParamOct.Values.Add("True")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 10
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("False")
                        rptParamAug.Values.Add("False")
                        rptParamSep.Values.Add("False")
                        rptParamOct.Values.Add("False")
                        rptParamNov.Values.Add("True")
                        rptParamDec.Values.Add("True")
                    Case 11
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("False")
                        rptParamAug.Values.Add("False")
                        rptParamSep.Values.Add("False")
                        rptParamOct.Values.Add("False")
                        rptParamNov.Values.Add("False")
                        rptParamDec.Values.Add("True")
                    Case 12
                        rptParamJan.Values.Add("False")
                        rptParamFeb.Values.Add("False")
                        rptParamMar.Values.Add("False")
                        rptParamApr.Values.Add("False")
                        rptParamMay.Values.Add("False")
                        rptParamJun.Values.Add("False")
                        rptParamJul.Values.Add("False")
                        rptParamAug.Values.Add("False")
                        rptParamSep.Values.Add("False")
                        rptParamOct.Values.Add("False")
                        rptParamNov.Values.Add("False")
                        rptParamDec.Values.Add("False")
                End Select

            End If

            ' Collects fifteen parameters: company name, company address, year and the twelve
            ' month flags.
            Dim objParameter As New List(Of ReportParameter)()
            objParameter.Add(rptParamCompanyName)
            objParameter.Add(rptParamCompanyAddress)

            objParameter.Add(rptParamYear)
            objParameter.Add(rptParamJan)

            objParameter.Add(rptParamFeb)
            objParameter.Add(rptParamMar)
            objParameter.Add(rptParamApr)
            objParameter.Add(rptParamMay)
            objParameter.Add(rptParamJun)
            objParameter.Add(rptParamJul)
            objParameter.Add(rptParamAug)
            objParameter.Add(rptParamSep)
            objParameter.Add(rptParamOct)
            objParameter.Add(rptParamNov)
            objParameter.Add(rptParamDec)
            ' The data source name must match a dataset name defined inside the RDLC file for the
            ' viewer to bind these rows. Only the first table of the result is supplied.
            objReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("MonthWiseSalesRegister_USP_MonthWise_SalesRegister_Report", Ds.Tables(0)))
            ' Parameters are set after the report path and data source are in place. Each
            ' parameter name has to exist in the report definition.
            objReportForm.ReportViewer1.LocalReport.SetParameters(objParameter)
            objReportForm.ShowInTaskbar = True
            ' Page-width zoom fits the page to the viewer. RefreshReport renders the report before
            ' the form is shown.
            objReportForm.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            objReportForm.ReportViewer1.ZoomPercent = 100
            objReportForm.ReportViewer1.RefreshReport()
            objReportForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Runs every time the form gains focus. It rebuilds companyAddress from the session company
    ''' details and tints the form orange unless CommonMessages.ReportType is "R". Each load path
    ''' fetches its own address again before using it, so this value matters only until the next
    ''' load.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
        If Trim(CommonMessages.ReportType) <> "R" Then
            Me.BackColor = Color.Orange
        End If

    End Sub

    ''' <summary>
    ''' Start-up only sets the default filters; no data is loaded until a button is pressed.
    ''' </summary>
    Private Sub FormDCReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    ''' <summary>
    ''' Checks only that company text is present and that a month other than index 0 is chosen, then
    ''' opens the report. Supplier, branch, year, date type and pay mode are optional or already
    ''' defaulted.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
        ElseIf Val(ComboBoxMonth.SelectedIndex) = 0 Then
            MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
            ComboBoxMonth.Focus()
        Else
            PurchaseRegisterMonthWise()
        End If
    End Sub

    ''' <summary>
    ''' Cancel restores the default filters, then empties the grid and zeroes the totals.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
        clearItems()
    End Sub

    ''' <summary>
    ''' Empties the grid, sets MaxRows to COLOct (11) and zeroes every total. Each "0.00" string is
    ''' converted to Decimal 0 on assignment.
    ''' </summary>
    Private Sub clearItems()
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = COLOct
        JanT = "0.00"
        FebT = "0.00"
        MarT = "0.00"
        AplT = "0.00"
        MayT = "0.00"
        JunT = "0.00"
        JlyT = "0.00"
        AugT = "0.00"
        SepT = "0.00"
        OctT = "0.00"
        NovT = "0.00"
        DecT = "0.00"
        Tot = "0.00"

    End Sub

    ''' <summary>
    ''' Clicking the caption acts like pressing F2 in the supplier box, by calling its KeyDown
    ''' handler with a made-up F2 key event.
    ''' </summary>
    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        Dim E1 As KeyEventArgs
        E1 = New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, E1)
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the supplier search; every other key is ignored here.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If
    End Sub

    ''' <summary>
    ''' When the box is emptied, its Tag is cleared as well, so Condition drops the supplier filter
    ''' instead of reusing the last picked id.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Changing the date type takes effect only at the next load; nothing is done when the
    ''' selection changes.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clicking this caption acts like F2 in the company box.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim E1 As KeyEventArgs
        E1 = New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, E1)
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the company search.
    ''' </summary>
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the company text clears its Tag too, so the header lookup gets id 0 and Condition
    ''' omits the company filter. Unlike the supplier box, whitespace-only text also counts as empty
    ''' here.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Grid path. It first shows or hides month columns for the chosen date type and month, then
    ''' validates. After that it fetches the company header and the register rows, fills one grid
    ''' row per supplier and appends a totals row. Column visibility is changed before validation,
    ''' so it changes even when validation then stops the load. Exceptions anywhere are shown in a
    ''' message box.
    ''' </summary>
    Private Sub ButtonLoad_Click(sender As Object, e As EventArgs) Handles ButtonLoad.Click
        Try
            Dim Str As String

            Dim Xmldoc As XmlDocument
            Dim ObjWS As WovenServ.WovenService
            Dim Parm1, Parm2, Parm3, Parm4 As WovenServ.SqlParameter
            Dim Parms() As WovenServ.SqlParameter
            Dim Ds As DataSet
            Dim Parm0, Parm5 As WovenServ.SqlParameter

            With GridDetails
                ' Cumulative view: supplier, January through the chosen month, and Total stay
                ' visible, while later months are hidden. Example: month 4 shows Jan, Feb, Mar and
                ' Apr.
                If ComboBoxDateType.SelectedIndex = 0 Then


                    Select Case Val(ComboBoxMonth.SelectedIndex)
                        Case 1
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 2
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False


                        Case 3
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 4
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 5
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 6
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 7
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = False
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False


                        Case 8
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = False
                            .Col = COLAug : .ColHidden = False
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 9
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = False
                            .Col = COLAug : .ColHidden = False
                            .Col = COLSep : .ColHidden = False
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 10
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = False
                            .Col = COLAug : .ColHidden = False
                            .Col = COLSep : .ColHidden = False
                            .Col = COLOct : .ColHidden = False
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        ' Cases 11 and 12 don't set the supplier-name column, so it keeps whatever
                        ' hidden state it already had.
                        Case 11
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = False
                            .Col = COLAug : .ColHidden = False
                            .Col = COLSep : .ColHidden = False
                            .Col = COLOct : .ColHidden = False
                            .Col = COLNov : .ColHidden = False
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False
                        Case 12
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = False
                            .Col = COLAug : .ColHidden = False
                            .Col = COLSep : .ColHidden = False
                            .Col = COLOct : .ColHidden = False
                            .Col = COLNov : .ColHidden = False
                            .Col = COLDec : .ColHidden = False
                            .Col = COLTol : .ColHidden = False
                    End Select
                Else

                    ' Single-month view: only the chosen month and Total are visible beside the
                    ' supplier column. Example: month 7 leaves Jul as the only month column.
                    Select Case Val(ComboBoxMonth.SelectedIndex)
                        Case 1
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = False
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 2
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = False
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False


                        Case 3
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = False
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 4
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = False
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 5
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = False
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 6
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = False
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False


                        Case 7
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = False
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False


                        Case 8
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = False
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 9
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = False
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        Case 10
                            .Col = COLSupName : .ColHidden = False
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = False
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False

                        ' As in the cumulative branch, months 11 and 12 leave the supplier-name
                        ' column's hidden state as it was.
                        Case 11
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = False
                            .Col = COLDec : .ColHidden = True
                            .Col = COLTol : .ColHidden = False
                        Case 12
                            .Col = COLJan : .ColHidden = True
                            .Col = COLFeb : .ColHidden = True
                            .Col = COLMar : .ColHidden = True
                            .Col = COLApl : .ColHidden = True
                            .Col = COLMay : .ColHidden = True
                            .Col = COLJun : .ColHidden = True
                            .Col = COLJly : .ColHidden = True
                            .Col = COLAug : .ColHidden = True
                            .Col = COLSep : .ColHidden = True
                            .Col = COLOct : .ColHidden = True
                            .Col = COLNov : .ColHidden = True
                            .Col = COLDec : .ColHidden = False
                            .Col = COLTol : .ColHidden = False
                    End Select
                End If
            End With

            ' Same checks as ButtonShowReport_Click, done here only after the columns have been
            ' set.
            If Trim(TextBoxCompany.Text) = "" Then
                MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
                TextBoxCompany.Focus()
            ElseIf Val(ComboBoxMonth.SelectedIndex) = 0 Then
                MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
                ComboBoxMonth.Focus()
            Else
                ' New proxy and parameters for every load, as in the report path.
                Xmldoc = New XmlDocument
                ObjWS = New WovenServ.WovenService
                Ds = New DataSet
                Parm1 = New WovenServ.SqlParameter
                Parm2 = New WovenServ.SqlParameter
                Parm3 = New WovenServ.SqlParameter
                Parm4 = New WovenServ.SqlParameter
                Parm5 = New WovenServ.SqlParameter
                Parm0 = New WovenServ.SqlParameter
                Dim DsCompanyHds As New DataSet

                'GET COMPNAY ADDRESS
                Parm2.ParameterName = "@Company_Id"
                Parm2.DbType = WovenServ.DbType.Int64
                Parm2.Value = Val(TextBoxCompany.Tag)
                Parms = New WovenServ.SqlParameter() {Parm2}
                Str = ObjWS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Parms).OuterXml
                DsCompanyHds = GetDataSet(Str, "")
                ' Each empty header result stops the load with a message. The grid keeps its
                ' previous contents, since clearItems isn't called at this step.
                If DsCompanyHds Is Nothing Then
                    MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf DsCompanyHds.Tables.Count = 0 Then
                    MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf DsCompanyHds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                    Exit Sub
                Else
                    ' This address leaves out the GSTIN part that the report path adds, and
                    ' nothing later in this method reads it.
                    companyAddress = Trim(DsCompanyHds.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DsCompanyHds.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DsCompanyHds.Tables(0).Rows(0).Item("City")) _
                                     & " - " & Trim(DsCompanyHds.Tables(0).Rows(0).Item("Zip_Code"))


                End If

                Parm1.ParameterName = "@Wherecond"
                Parm1.DbType = WovenServ.DbType.String
                Parm1.Value = Condition("Wherecond")

                Parm5.ParameterName = "@GroupBycond"
                Parm5.DbType = WovenServ.DbType.Double
                Parm5.Value = Condition("GroupBycond")

                Parms = New WovenServ.SqlParameter() {Parm1, Parm5}

                ' Same procedure and same fragments as the report path, so the grid and the report
                ' list the same rows.
                Str = ObjWS.FillDatasetFromProcedure("USP_MonthWise_PurchaseRegister_Report", Parms).OuterXml
                Ds = GetDataSet(Str, "")

                ' An empty register result clears the grid and totals before leaving, like the
                ' report path.
                If Ds Is Nothing Then
                    MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                    clearItems()
                    Exit Sub
                ElseIf Ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                    clearItems()
                    Exit Sub
                ElseIf Ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                    clearItems()
                    Exit Sub
                End If

                ' MaxCols is fixed at COLTol (14) before MaxRows is set to one row per result row.
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = COLOct
                GridDetails.MaxCols = COLTol
                With GridDetails
                    ' MaxRows now equals the number of result rows, replacing the rows set just
                    ' above.
                    .MaxRows = Ds.Tables(0).Rows.Count
                    ' Result rows go to grid rows 1 to n, because the grid counts from 1 while the
                    ' table counts from 0. Each month cell shows Val of its column (0 for
                    ' non-numeric text), and the same value is added to that month's total. Column
                    ' names such as "March", "Augest" and "Sept" must match the procedure output
                    ' exactly; a missing column throws, and the error is shown by the Catch.
                    For Row As Integer = 0 To GridDetails.MaxRows - 1
                        .Row = Row + 1
                        .Col = COLSupName : .Text = Trim(Ds.Tables(0).Rows(Row).Item("Customer_Name"))
                        .Col = COLJan : .Text = Val(Ds.Tables(0).Rows(Row).Item("jan")) : JanT += Val(Ds.Tables(0).Rows(Row).Item("jan"))
                        .Col = COLFeb : .Text = Val(Ds.Tables(0).Rows(Row).Item("Feb")) : FebT += Val(Ds.Tables(0).Rows(Row).Item("Feb"))
                        .Col = COLMar : .Text = Val(Ds.Tables(0).Rows(Row).Item("March")) : MarT += Val(Ds.Tables(0).Rows(Row).Item("March"))
                        .Col = COLApl : .Text = Val(Ds.Tables(0).Rows(Row).Item("April")) : AplT += Val(Ds.Tables(0).Rows(Row).Item("April"))
                        .Col = COLMay : .Text = Val(Ds.Tables(0).Rows(Row).Item("May")) : MayT += Val(Ds.Tables(0).Rows(Row).Item("May"))
                        .Col = COLJun : .Text = Val(Ds.Tables(0).Rows(Row).Item("June")) : JunT += Val(Ds.Tables(0).Rows(Row).Item("June"))
                        .Col = COLJly : .Text = Val(Ds.Tables(0).Rows(Row).Item("July")) : JlyT += Val(Ds.Tables(0).Rows(Row).Item("July"))
                        .Col = COLAug : .Text = Val(Ds.Tables(0).Rows(Row).Item("Augest")) : AugT += Val(Ds.Tables(0).Rows(Row).Item("Augest"))
                        .Col = COLSep : .Text = Val(Ds.Tables(0).Rows(Row).Item("Sept")) : SepT += Val(Ds.Tables(0).Rows(Row).Item("Sept"))
                        .Col = COLOct : .Text = Val(Ds.Tables(0).Rows(Row).Item("Oct")) : OctT += Val(Ds.Tables(0).Rows(Row).Item("Oct"))
                        .Col = COLNov : .Text = Val(Ds.Tables(0).Rows(Row).Item("Nov")) : NovT += Val(Ds.Tables(0).Rows(Row).Item("Nov"))
                        .Col = COLDec : .Text = Val(Ds.Tables(0).Rows(Row).Item("Dec")) : DecT += Val(Ds.Tables(0).Rows(Row).Item("Dec"))
                        ' The Total cell comes from the procedure's own Total column, not from
                        ' adding up the twelve month cells here.
                        .Col = COLTol : .Text = Val(Ds.Tables(0).Rows(Row).Item("Total")) : Tot += Val(Ds.Tables(0).Rows(Row).Item("Total"))
                    Next Row
                End With

                ' Two extra rows are added after the data, and the totals are written on the last
                ' row, the new MaxRows. Example: 5 data rows make MaxRows 7, and the TOTAL row is
                ' written at row 7.
                GridDetails.MaxRows = GridDetails.MaxRows + 2
                ' lngRowCnt + 1 equals the new MaxRows, the last grid row, which holds the totals.
                ' The row between the data and the totals stays empty.
                Dim lngRowCnt As Integer = GridDetails.MaxRows - 1
                With GridDetails
                    .Row = lngRowCnt + 1
                    ' Bold font and the TypeHAlign setting make the totals row stand out. Totals
                    ' are formatted with two decimals, so a total of 350 becomes "350.00".
                    .Col = COLSupName : .Text = Trim("TOTAL") : .TypeHAlign = 1 : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLJan : .Text = Format(Val(JanT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLFeb : .Text = Format(Val(FebT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLMar : .Text = Format(Val(MarT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLApl : .Text = Format(Val(AplT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLMay : .Text = Format(Val(MayT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLJun : .Text = Format(Val(JunT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLJly : .Text = Format(Val(JlyT), "0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLAug : .Text = Format(Val(AugT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLSep : .Text = Format(Val(SepT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLOct : .Text = Format(Val(OctT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLNov : .Text = Format(Val(NovT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLDec : .Text = Format(Val(DecT), "#0.00") : .FontBold = True
                    .Row = lngRowCnt + 1
                    .Col = COLTol : .Text = Format(Val(Tot), "#0.00") : .FontBold = True
                    ' Set while the cursor is still on the totals row at the Total column.
                    .BackColor = Color.LightYellow
                End With
                ' Zeroing keeps the next load from adding onto these sums. Apart from clearItems
                ' this is the only reset, and it is reached only after a full fill.
                JanT = 0
                FebT = 0
                MarT = 0
                AplT = 0
                MayT = 0
                JunT = 0
                JlyT = 0
                AugT = 0
                SepT = 0
                OctT = 0
                NovT = 0
                DecT = 0
                Tot = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation using the shared Global_StrCloseMessage text and closes the form only
    ''' when Yes is chosen.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then Me.Close()
    End Sub

    ''' <summary>
    ''' Minimizes the form; the SizeChanged handler then switches its border style.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Clicking the branch caption acts like F2 in the branch box. It still goes through
    ''' txtBranchName_KeyDown, which calls the branch search.
    ''' </summary>
    Private Sub lblBranchName_Click(sender As Object, e As EventArgs) Handles lblBranchName.Click
        Dim E1 As KeyEventArgs
        E1 = New KeyEventArgs(Keys.F2)
        txtBranchName_KeyDown(sender, E1)
    End Sub

    ''' <summary>
    ''' Search dialog for branches of the session company in gblCompId. A pick sets the text and the
    ''' Tag that Condition reads for the Branch_Id filter.
    ''' </summary>
    Private Sub Branch_Help()
        Dim GSTR As String = ""
        Dim SearchObj As clsGblSearch = New clsGblSearch()
        Dim gblELMEVEX_Branch As New clsGblSearch.ELMEVEX_CompanyBranchType

        Try
            GSTR = GSTR & " And TCM.Company_Id= " & Val(gblCompId)
            ' Only a result with Ret True changes the branch box; errors appear as a warning.
            gblELMEVEX_Branch = SearchObj.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), GSTR)
            If gblELMEVEX_Branch.Ret = True Then
                txtBranchName.Text = Trim(gblELMEVEX_Branch.Branch_Name)
                txtBranchName.Tag = Val(gblELMEVEX_Branch.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the branch search.
    ''' </summary>
    Private Sub txtBranchName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Branch_Help()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the branch box sets Tag to 0, which drops the branch filter. It also sets the
    ''' grid's MaxRows to 0 and then to COLSep (10); the total fields are not touched.
    ''' </summary>
    Private Sub txtBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyUp
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
            GridDetails.MaxRows = 0
            GridDetails.MaxRows = COLSep
        End If
    End Sub

    ''' <summary>
    ''' Closing is routed through the shared Esc_FormClosing routine, which receives the event
    ''' arguments, the form and its title.
    ''' </summary>
    Private Sub FormPurchaseRegisterMonthWise_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' Escape closes the form, which then passes through the FormClosing handler above.
    ''' </summary>
    Private Sub FormPurchaseRegisterMonthWise_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Minimizing switches to a sizable tool-window border, and restoring brings back the normal
    ''' sizable border. A maximized form keeps whatever border it had.
    ''' </summary>
    Private Sub FormPurchaseRegisterMonthWise_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
