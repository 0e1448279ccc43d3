' Collects a company, an optional customer and a date choice, turns them into a SQL filter
' fragment, and shows a journal-voucher register in an RDLC report viewer. Each lookup box holds
' the chosen name in Text and the chosen id in Tag, and Condition reads those Tags plus the date
' pickers to build the fragment. MainRpt makes two service calls in order: first the company
' header, to compose the address, then the register procedure with the fragment, whose first table
' is bound to the report. The fields StrCond and companyAddress are shared and rewritten by these
' steps, and the date-type combo decides whether one date or a range is used and which pickers can
' be edited.
Namespace ELMEVEX
Public Class JV_Register
    ''' <summary>
    ''' Holds the last fragment built by Condition; both ClearText and every Condition call reset it
    ''' to empty first.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Set from the global company details on every Activated event, then overwritten by MainRpt
    ''' from the company header row just before it is passed to the report.
    ''' </summary>
    Private companyAddress As String

    '*-----Initialise Function-----*'
    Private Sub Init()
        ' Clearing runs before the company is filled, so a reset always ends with the global
        ' company restored in Text and its numeric id in Tag, which Condition and MainRpt read.
        ClearText()
        txtCustomer.Focus()
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub
    '*-----Function to Clear text of the form-----*'
    Private Sub ClearText()
        StrCond = ""
        ' Month returns 1 to 12, so the selected index equals the month number; index 0 is what
        ' BtnChart_Click rejects as no month chosen.
        ComboBoxMonth.SelectedIndex = Month(gDate)
        ComboBoxYear.Text = Year(gDate)
        txtCustomer.Text = ""
        txtCustomer.Tag = ""
        ' Index 0 is the between-two-dates mode; when the index actually changes, the change
        ' handler re-enables both pickers.
        ComboBoxDateType.SelectedIndex = 0

    End Sub

    '*-----Customer Help-----*'
    Private Sub Customer_Help()
        Dim condstr As String = ""
        Dim Clsobj As New clsGblSearch
        Dim Help As New clsGblSearch.ELMEVEX_CustomerType
        Try
            ' Offers only active customers that belong to the global company id or are flagged
            ' common; the company picked in txtCompany does not affect this list.
            condstr = condstr & " and tc.Active = 'Y'"
            condstr = condstr & " and (Company_Id =" & Val(gblCompId) & " or Common=1) "

            Help = Clsobj.ELMEVEX_CustomerHelp(Trim(txtCustomer.Text), condstr, "")
            ' When the lookup returns no choice, Text keeps whatever was typed and Tag is left as
            ' it was, so a typed name alone adds no ledger filter.
            If Help.Ret = True Then
                txtCustomer.Text = Trim(Help.Customer_Name)
                txtCustomer.Tag = Val(Help.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
    End Sub
    '*-----Company Help-----*'
    Private Sub Company_Help()
        Dim condstr As String = ""
        Dim Clsobj As New clsGblSearch
        Dim Help As New clsGblSearch.ELMEVEX_CompanyType
        Try
            ' Company lookup is limited only by the active flag.
            condstr = condstr & " and Active = 'Y'"
            Help = Clsobj.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), condstr)
            If Help.Ret = True Then
                txtCompany.Text = Trim(Help.Company_Name)
                txtCompany.Tag = Val(Help.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

    End Sub
    '*---- Select Function------*
    Private Function Condition(ByVal RptName As String) As String
        ' Only the name "Wherecond" builds anything; any other name returns an empty string. Val
        ' of an empty Tag is 0, so that filter is skipped. With customer id 12, company id 3 and
        ' single-date mode the result reads " and D.LedgerId= 12 and H.CompanyId= 3 and
        ' convert(...) = '<from date>'".
        StrCond = ""
        Select Case RptName
            Case "Wherecond"
                If Val(txtCustomer.Tag) <> 0 Then
                    StrCond = " and D.LedgerId= " & Val(txtCustomer.Tag)
                End If
                If Val(txtCompany.Tag) <> 0 Then
                    StrCond = StrCond & " and H.CompanyId= " & Val(txtCompany.Tag)
                End If
                ' Index 1 is the single-date mode; indexes 0, 2 and 3 all use the range between
                ' both pickers. SQL Server style 112 gives yyyymmdd text, so DtToYMD's output must
                ' be in that same form for the text comparison to match.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar(10),JournalDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar(10),JournalDate,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

        End Select
        Return StrCond
    End Function

    ''' <summary>
    ''' Returns no value; every failure path shows a message and leaves without opening the viewer.
    ''' </summary>
    Private Function MainRpt()
        Dim docMain As New System.Xml.XmlDocument
        Try
            Dim ServiceObj As New WovenServ.WovenService '' created web service object
            Dim str_Result As String
            Dim sqlparam() As WovenServ.SqlParameter
            Dim MyDataSet As New DataSet
            Dim paramJV_Register As New WovenServ.SqlParameter
            Dim paramCompany_Id As New WovenServ.SqlParameter
            Dim paramLedger_Id As New WovenServ.SqlParameter
            Dim paramFromDate As New WovenServ.SqlParameter
            Dim paramToDate As New WovenServ.SqlParameter
            Dim paramBal As New WovenServ.SqlParameter
            Dim DsCompHed As New DataSet
            Dim compAdd As String


            ' The header call uses txtCompany.Tag, so a company typed without a lookup sends id 0.
            paramCompany_Id.ParameterName = "@Company_Id"
            paramCompany_Id.DbType = WovenServ.DbType.Int64
            paramCompany_Id.Value = Val(txtCompany.Tag)
            sqlparam = {paramCompany_Id}
            str_Result = ServiceObj.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", sqlparam).OuterXml
            DsCompHed = GetDataSet(str_Result, "") ''calling a web method
            ' The same three checks (no dataset, no table, no row) guard both service results,
            ' each ending with the same message.
            If DsCompHed Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function

            Else
                If DsCompHed.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If DsCompHed.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If

            End If
            ' Builds "Address1,Address2,City - Zip_Code" from the first header row only; any
            ' further rows are ignored.
            companyAddress = Trim(DsCompHed.Tables(0).Rows(0).Item("Address1")) + "," + Trim(DsCompHed.Tables(0).Rows(0).Item("Address2")) + "," + Trim(DsCompHed.Tables(0).Rows(0).Item("City")) + " - " + Trim(DsCompHed.Tables(0).Rows(0).Item("Zip_Code"))
            paramJV_Register.ParameterName = "@Strcon"
            paramJV_Register.DbType = WovenServ.DbType.String
            ' The whole fragment from Condition is passed as the single @Strcon value.
            paramJV_Register.Value = Condition("Wherecond")
            sqlparam = {paramJV_Register}
            str_Result = ServiceObj.FillDatasetFromProcedure("USP_JV_Register", sqlparam).OuterXml
            MyDataSet = GetDataSet(str_Result, "") ''calling a web method

            If MyDataSet Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function

            Else
                If MyDataSet.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If MyDataSet.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            Dim frmViewer As New frmRDLCReportViewer
            Dim ReportPath As String
            ' The report definition is loaded from an RDLC folder beside the running executable.
            ReportPath = Application.StartupPath & "\RDLC\JV_Register_Print.rdlc"
            frmViewer.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RptPara3 As New Microsoft.Reporting.WinForms.ReportParameter
            RptPara3.Name = "CompanyName"
            RptPara3.Values.Add(Trim(gblCompDet.Company))
            Dim RptPara4 As New Microsoft.Reporting.WinForms.ReportParameter
            RptPara4.Name = "CompanyAddress"
            RptPara4.Values.Add(Trim(companyAddress))
            '-------------Ledger------------------
            Dim RptPara8 As New Microsoft.Reporting.WinForms.ReportParameter
            RptPara8.Name = "Customer"
            ' The customer name is printed only when a lookup set the Tag; otherwise a single
            ' space is sent.
            If Val(txtCustomer.Tag) <> 0 Then
                RptPara8.Values.Add(txtCustomer.Text)
            Else
                RptPara8.Values.Add(" ")
            End If
            Dim RptPara17 As New Microsoft.Reporting.WinForms.ReportParameter
            RptPara17.Name = "StrDate"
            ' Mirrors Condition's choice: index 1 gives "On <from>", every other index gives
            ' "Between <from> and <to>", using the pickers' displayed text.
            If ComboBoxDateType.SelectedIndex = 1 Then
                RptPara17.Values.Add(Trim(" On " & DateTimePickerFromDate.Text))
            Else
                RptPara17.Values.Add(Trim(" Between " & DateTimePickerFromDate.Text & " and " & DateTimePickerToDate.Text))
            End If
            Dim rptParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            rptParam.Add(RptPara3)
            rptParam.Add(RptPara4)
            rptParam.Add(RptPara8)
            rptParam.Add(RptPara17)
            ' The data source name must match the dataset name defined inside the RDLC file, and
            ' only the first result table is bound.
            frmViewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("JV_Register_DS_USP_JV_Register", MyDataSet.Tables(0)))
            ' All four parameters are set together after the report path, so each must be defined
            ' in that report.
            frmViewer.ReportViewer1.LocalReport.SetParameters(rptParam)
            frmViewer.ShowInTaskbar = True
            frmViewer.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmViewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frmViewer.ReportViewer1.ZoomPercent = 100
            frmViewer.ReportViewer1.RefreshReport()
            ' Shown non-modally, so this form stays usable and each click opens another viewer.
            frmViewer.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    '*-----Form Activated Event-----*'
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs whenever the form regains focus, so it replaces any address MainRpt stored; Addr3
        ' and Area are joined with no separator.
        companyAddress = Trim(gblCompDet.Addr1) + "," + Trim(gblCompDet.Addr2) + "," + Trim(gblCompDet.Addr3) + Trim(gblCompDet.Area) + "," + Trim(gblCompDet.City) + "-" + Trim(gblCompDet.Pincode)
    End Sub

    '*-----Form Load Event-----*'
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    '*-----Exit Button Click Event-----*'
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    '*-----Show Report Button Click Event-----*'
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the text is tested; a name typed without a lookup passes here, gets id 0 in the
        ' header call and adds no company filter.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
        Else
            MainRpt()
        End If

    End Sub

    '*-----Cancel Button Click Event-----*'
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel repeats the load-time reset, including restoring the global company.
        Init()
    End Sub


    '*-----Label Customer Name Click Help-----*'
    Private Sub LabelCustomerName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCustomerName.Click
        ' Clicking the label fakes an F2 key press so the same lookup path runs.
        Dim EV As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, EV)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyDown
        If (e.KeyCode = Keys.F2) Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If
    End Sub
    '*- Customer Text KeyUp Event -*'
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyUp
        ' Clearing the box also clears Tag, so a removed customer stops filtering the report.
        If Len(txtCustomer.Text) = 0 Then
            txtCustomer.Text = ""
            txtCustomer.Tag = ""
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    '*-----Label Company Click Help-----*'
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click
        Dim EV As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, EV)
    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If (e.KeyCode = Keys.F2) Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub
    '*- Company Text KeyUp Event -*'
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Trim makes a box holding only spaces count as empty, which clears both Text and Tag.
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub
    Private Sub BtnChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChart.Click
        Dim strxml As String
        ' Requires a company chosen through the lookup (non-zero Tag) and a month index other than
        ' 0.
        If Val(txtCompany.Tag) = 0 Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        ElseIf Val(ComboBoxMonth.SelectedIndex) = 0 Then
            MsgBox("Please select the month ", MsgBoxStyle.Information, Me.Text)
            ComboBoxMonth.Focus()
            Exit Sub
        End If

        Dim document As New System.Xml.XmlDocument '' this will be xml document
        Dim articleservice As New WovenServ.WovenService '' created web service object
        Dim sqlparam() As WovenServ.SqlParameter
        Dim myDataSet As New DataSet

        Dim paramcond As New WovenServ.SqlParameter
        Dim paramdate As New WovenServ.SqlParameter
        Dim paramCompanyid As New WovenServ.SqlParameter
        Dim paramCustomerid As New WovenServ.SqlParameter
        Dim paramMonth As New WovenServ.SqlParameter
        Dim paramYear As New WovenServ.SqlParameter
        Dim MyDatasetPrint As New DataSet

        paramcond.ParameterName = "@Wherecond"
        paramcond.DbType = WovenServ.DbType.String
        paramcond.Value = Condition("Wherecond")
        sqlparam = {paramcond}
        ' A chosen customer selects the per-customer procedure; otherwise the overall procedure
        ' runs with the same fragment.
        If Val(txtCustomer.Tag) <> 0 Then
            strxml = articleservice.FillDatasetFromProcedure("USP_MonthWise_Expense_Report", sqlparam).OuterXml
        Else
            strxml = articleservice.FillDatasetFromProcedure("USP_MonthWise_Expense_Report_Overall", sqlparam).OuterXml
        End If

        myDataSet = GetDataSet(strxml, "") '' calling a webmethod
        If myDataSet Is Nothing Then
            MsgBox("Records Not Found")
            Exit Sub
        Else
            If myDataSet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            Else
                If myDataSet.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Sub
                ElseIf myDataSet.Tables(0).Rows.Count = 1 Then
                    ' A single row whose STotal equals the text '0.00' is treated the same as no
                    ' rows.
                    Dim myrow As DataRow() = myDataSet.Tables(0).Select("STotal='0.00'")
                    If myrow.Length <> 0 Then
                        MsgBox("Records Not Found")
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub GroupBoxDateSelection_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxDateSelection.Enter

    End Sub

    '*-- Close Button Click--*'
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closes only after the user confirms the shared close message.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    '*-- Minimize Button Click--*'
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    '*-- Form Closing Event--*'
    Private Sub FormExpenseReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is handed to Esc_FormClosing with the event, the form and its caption.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
    '*-- Form KeyDown Event--*'
    Private Sub FormExpenseReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    '*-- Form Size Changed Event--*'
    Private Sub FormExpenseReport_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' Minimizing switches to a tool-window border and restoring brings back the sizable
        ' border; a maximized state leaves the border as it is.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            ' Single-date mode copies the To date into From, so the one date starts from the
            ' current To value and only From stays editable.
            DateTimePickerFromDate.Text = DateTimePickerToDate.Text
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' Builds "01/<month>/<year>" from today, for example "01/3/<year>" in month 3; the
            ' picker reads it through the current culture, so it lands on the first of the month
            ' only where dates are read day first.
            DateTimePickerFromDate.Text = "01" & "/" & Today.Month.ToString & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            ' "01/01/<year>" means the first of January in either day-first or month-first order,
            ' so the range starts at the start of the current year.
            DateTimePickerFromDate.Text = "01" & "/" & "01" & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub
End Class
End Namespace
'''End of Form
