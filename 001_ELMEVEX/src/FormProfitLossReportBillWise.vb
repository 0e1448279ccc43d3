' Builds a bill-wise profit and loss view of sales bills and shows it either in a spread grid on
' the form or as an RDLC report. Bills are filtered by branch, customer, company and a date range.
' Lookup helpers fill the filter boxes, keeping the display name in Text and the numeric key in
' Tag. Condition turns those Tags and the date pickers into a SQL fragment. ButtonLoad_Click and
' ProfitLossReport both fetch the company header row first, then send that fragment as @Strcon to
' the same profit-loss procedure, so they list the same bills. Running totals are form-level
' fields, zeroed before and after each grid load.
Namespace ELMEVEX
Public Class FormProfitLossReportBillWise
    ''' <summary>
    ''' Holds the last fragment built by Condition. It is overwritten on every call and cleared by
    ''' ClearText.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Set from the global company details on activation, then overwritten from the company header
    ''' row by both load paths. Only ProfitLossReport's version ends with the GSTIN, and that is the
    ''' version the report reads.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>
    ''' Spread grid columns are 1-based. These indexes must match the grid layout, and the total
    ''' row's label span over columns 1 to 3 assumes bill number, date and customer sit there.
    ''' </summary>
    Const COLBillNo As Integer = 1
    Const COLBillDate As Integer = 2
    Const COLCustomer As Integer = 3
    Const COLSalesAmtWOT As Integer = 4
    Const COLPurAmt As Integer = 5
    Const COLProfitAmt As Integer = 6
    Const COLProfitPer As Integer = 7
    ''' <summary>
    ''' Running totals are summed per row in ButtonLoad_Click. They are zeroed before and after each
    ''' load and in clearItemsBillWise, so sums from an earlier load never carry over.
    ''' </summary>
    Dim SalesAmtT As Double
    Dim PurAmtT As Double
    Dim PftAmtT As Double
    Dim PftPerT As Double
    ''' <summary>
    ''' Keeps the current row's purchase amount so the profit-percent step can test it for zero.
    ''' </summary>
    Dim PfAmt As Double
    ''' <summary>
    ''' Called on load and on Cancel. ClearText leaves the company box alone, so it is refilled here
    ''' from the session company, which gives Condition a company Tag unless the user clears it.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub
    Private Sub ClearText()
        StrCond = ""
        TextBoxCustomer.Text = ""
        ' An empty Tag makes Val return 0, which Condition reads as "no customer filter".
        TextBoxCustomer.Tag = ""
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        ' Only special users may choose another branch. Everyone else is locked to the session
        ' branch, so their reports are always filtered by their own branch.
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
        ' Index 0 is the range mode. Setting it raises SelectedIndexChanged, which enables both
        ' pickers before they are reset to gDate.
        ComboBoxDateType.SelectedIndex = 0
        DTPFrom.Value = gDate
        DTPTo.Value = gDate
    End Sub
    ''' <summary>
    ''' Opens the customer search in one of two modes, chosen by the user's Customer_Log flag. If
    ''' the search is cancelled (Ret false), the box keeps its earlier name and Tag. If the flag is
    ''' neither "N" nor "Y", no search opens.
    ''' </summary>
    Private Sub Customer_Help()
        Dim StrCondition As String
        Dim ClsObj As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch.ELMEVEX_CustomerType
        StrCondition = ""
        Try
            ' Flag "N" lists active Sundry Debtors that belong to the session company or are
            ' marked common.
            If Trim(gblUserDet.Customer_Log) = "N" Then
                StrCondition += " and tc.Active = 'Y'"
                StrCondition += " and GroupName = 'Sundry Debtors'"

                StrCondition += " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
                Ret = ClsObj.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), StrCondition, "")
                If Ret.Ret = True Then
                    TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                    TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                StrCondition = " Customer_Log = 'Y' "
                StrCondition += " and userID = " & Val(gblUserId)
                Ret = ClsObj.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), StrCondition)
                If Ret.Ret = True Then
                    TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                    TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub Company_Help()
        Dim StrCondition As String
        Dim ClsObj As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch.ELMEVEX_CompanyType
        StrCondition = ""
        Try
            StrCondition += " and Active = 'Y'"
            Ret = ClsObj.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), StrCondition)
            If Ret.Ret = True Then
                TextBoxCompany.Text = Trim(Ret.Company_Name)
                TextBoxCompany.Tag = Val(Ret.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Only the name "Wherecond" builds anything. Any other name returns an empty string, because
    ''' StrCond is reset first. Example: branch 2, customer 15 and company 1 in range mode give "
    ''' and CBranch_Id = 2 and H.Customer_Id = 15 and H.Company_Id = 1" followed by the date clause.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        StrCond = ""
        Select Case RptName
            Case "Wherecond"
                ' This clause assigns rather than appends, so it must stay first. Every later
                ' clause uses +=.
                If Not Val(txtBranchName.Tag <> 0) = 0 Then
                    StrCond = " and CBranch_Id =  " & Val(txtBranchName.Tag)
                End If
                ' A zero Tag (box empty or nothing chosen) drops the filter, so all customers are
                ' included.
                If Not Val(TextBoxCustomer.Tag) = 0 Then
                    StrCond += " and H.Customer_Id = " & Val(TextBoxCustomer.Tag)
                End If
                If Not Val(TextBoxCompany.Tag) = 0 Then
                    StrCond += " and H.Company_Id = " & Val(TextBoxCompany.Tag)
                End If
                ' Only index 1 compares a single day. Indexes 0, 2 and 3 all use the range,
                ' because month-to-date and year-to-date only move DTPFrom. Style 112 gives
                ' fixed-width yyyymmdd text, so string order matches date order.
                If ComboBoxDateType.SelectedIndex = 1 Then  'condition for On date selection
                    StrCond += " and convert(varchar(10), H.Sales_Bill_Date,112) = '" & DtToYMD(DTPFrom.Value) & "'"
                Else
                    StrCond += " and  convert(varchar(10),H.Sales_Bill_Date,112) between '" & DtToYMD(DTPFrom.Value) & "' and '" & DtToYMD(DTPTo.Value) & "'"
                End If
        End Select
        Return StrCond
    End Function
    ''' <summary>
    ''' Runs the same two queries as ButtonLoad_Click. It shows "Records Not Found" and stops if
    ''' either query returns nothing; otherwise it opens a new report viewer. The caller ignores the
    ''' function's result.
    ''' </summary>
    Private Function ProfitLossReport()
        Dim StrSql As String
        Try
            Dim xmldoc As New Xml.XmlDocument
            Dim wovenCollServ As New WovenServ.WovenService
            Dim SqlPara() As WovenServ.SqlParameter
            Dim SqlP As New WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim SqlPCompany As New WovenServ.SqlParameter
            Dim SqlPstr As New WovenServ.SqlParameter
            Dim Sqlp4, Sqlp5 As New WovenServ.SqlParameter
            Dim SqlPColor As New WovenServ.SqlParameter
            Dim DsComp As New DataSet

            SqlPCompany.ParameterName = "@Company_Id"
            SqlPCompany.DbType = WovenServ.DbType.Int64
            SqlPCompany.Value = Val(TextBoxCompany.Tag)
            SqlPara = New WovenServ.SqlParameter() {SqlPCompany}
            ' The company header is fetched first. If it is missing, the report stops before the
            ' bill query runs.
            StrSql = wovenCollServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", SqlPara).OuterXml        'calling Fill Dataset From procedure
            DsComp = GetDataSet(StrSql, "")
            If DsComp Is Nothing Then
                MsgBox("Records Not Found", , )
                Exit Function
            ElseIf DsComp.Tables.Count = 0 Then
                MsgBox("Records Not Found", , )
                Exit Function
            ElseIf DsComp.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", , )
                Exit Function
            End If
            ' Only the first header row is used. This address adds the GSTIN, which the grid
            ' path's address leaves out.
            companyAddress = Trim(DsComp.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("City")) & " - " & Trim(DsComp.Tables(0).Rows(0).Item("Zip_Code")) & ", GSTIN : " & Trim(DsComp.Tables(0).Rows(0).Item("TNGST"))

            SqlP.ParameterName = "@Strcon" 'sends parameter to the Stored procedure
            SqlP.DbType = WovenServ.DbType.String
            ' The whole filter goes as one string parameter, so the report and the grid send the
            ' procedure identical filters.
            SqlP.Value = Condition("Wherecond")
            SqlPara = New WovenServ.SqlParameter() {SqlP}
            StrSql = wovenCollServ.FillDatasetFromProcedure("USP_ProfitLossReport", SqlPara).OuterXml        'calling Fill Dataset From procedure
            ds = GetDataSet(StrSql, "")
            ' On an empty result the grid is cleared as well, so it no longer shows rows from an
            ' earlier load that do not match the new filter.
            If ds Is Nothing Then
                clearItemsBillWise()
                MsgBox("Records Not Found", , )
                Exit Function
            ElseIf ds.Tables.Count = 0 Then
                clearItemsBillWise()
                MsgBox("Records Not Found", , )
                Exit Function
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                clearItemsBillWise()
                MsgBox("Records Not Found", , )
                Exit Function
            End If
            Dim frm As New frmRDLCReportViewer
            ' The report file is found relative to the executable's folder, so the RDLC folder
            ' must sit beside the program.
            Dim rptPath As String = System.Windows.Forms.Application.StartupPath & "\RDLC\ProfitLossReport.rdlc"
            frm.ReportViewer1.LocalReport.ReportPath = rptPath
            Dim userParameter1 As New Microsoft.Reporting.WinForms.ReportParameter
            userParameter1.Name = "CompanyName"
            userParameter1.Values.Add(Trim(gblCompDet.Company))
            Dim userParameter2 As New Microsoft.Reporting.WinForms.ReportParameter
            userParameter2.Name = "CompanyAddress"
            userParameter2.Values.Add(Trim(companyAddress))
            ' The parameter named "Year" carries the title line, built from the pickers' displayed
            ' text.
            Dim userParameter As New Microsoft.Reporting.WinForms.ReportParameter
            userParameter.Name = "Year"
            userParameter.Values.Add("Profit Loss Report From " & DTPFrom.Text & " to " & DTPTo.Text)

            Dim userParameters As New System.Collections.Generic.List(Of Microsoft.Reporting.WinForms.ReportParameter)
            userParameters.Add(userParameter1)
            userParameters.Add(userParameter2)
            userParameters.Add(userParameter)
            ' The data source name must match the dataset name defined in the RDLC file, or the
            ' report cannot bind its table.
            frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ProfitLossReportDS_USP_ProfitLossReport", ds.Tables(0)))
            ' The parameters are set after the data source and before RefreshReport. Each name
            ' must exist in the report definition, or SetParameters throws and the Catch shows the
            ' message.
            frm.ReportViewer1.LocalReport.SetParameters(userParameters)
            frm.ShowInTaskbar = True
            frm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            frm.ReportViewer1.ZoomPercent = 100
            frm.ReportViewer1.RefreshReport()
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Activated fires each time the form regains focus. The address is rebuilt from the globals
    ''' every time, replacing the one stored by the last load.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
        ' When ReportType is not "R", the form is tinted orange.
        If Not Trim(ReportType) = "R" Then
            Me.BackColor = Color.Orange
        End If
    End Sub
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the company text is checked here. The Load button has no such check.
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Sub
        End If
        ProfitLossReport()
    End Sub
    ''' <summary>
    ''' Restores the default filters, then empties the grid and zeroes the totals.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Call Init()
        Call clearItemsBillWise()
    End Sub
    ''' <summary>
    ''' Simulates F2 so a label click opens the same customer lookup as the keyboard.
    ''' </summary>
    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        Dim eve As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, eve)
    End Sub
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Customer_Help()
        End If
    End Sub
    ''' <summary>
    ''' Clearing the box also clears its Tag, so Condition drops the customer filter.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
            Exit Sub
        End If
    End Sub
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Simulates F2 so a label click opens the company lookup.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim eve As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, eve)
    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Company_Help()
        End If
    End Sub
    Private Sub TextBoxCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
            Exit Sub
        End If
    End Sub
    Private Sub LabelNameError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNameError.Click
    End Sub
    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCompany.TextChanged
    End Sub
    ''' <summary>
    ''' Asks for confirmation using the shared close message before closing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Setting MaxRows to 0 discards every row, including cell text and colours. Ten blank rows are
    ''' then restored as the empty layout.
    ''' </summary>
    Private Function clearItemsBillWise()
        GridBillWisePL.MaxRows = 0
        GridBillWisePL.MaxRows = 10
        SalesAmtT = 0
        PurAmtT = 0
        PftAmtT = 0
        PftPerT = 0
    End Function
    ''' <summary>
    ''' Runs the same company and bill queries as the report, fills one grid row per bill with
    ''' profit and percent, then adds a total row.
    ''' </summary>
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Dim StrSql As String
        Try
            Dim xmldoc As New Xml.XmlDocument
            Dim wovenCollServ As New WovenServ.WovenService
            Dim SqlPara() As WovenServ.SqlParameter
            Dim SqlP As New WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim SqlPCompany As New WovenServ.SqlParameter
            Dim SqlPstr As New WovenServ.SqlParameter
            Dim Sqlp4, Sqlp5 As New WovenServ.SqlParameter
            Dim SqlPColor As New WovenServ.SqlParameter
            Dim DsComp As New DataSet
            SqlPCompany.ParameterName = "@Company_Id"
            SqlPCompany.DbType = WovenServ.DbType.Int64
            SqlPCompany.Value = Val(TextBoxCompany.Tag)
            SqlPara = New WovenServ.SqlParameter() {SqlPCompany}
            StrSql = wovenCollServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", SqlPara).OuterXml        'calling Fill Dataset From procedure
            DsComp = GetDataSet(StrSql, "")
            If DsComp Is Nothing Then
                MsgBox("Records Not Found", , )
                Exit Sub
            ElseIf DsComp.Tables.Count = 0 Then
                MsgBox("Records Not Found", , )
                Exit Sub
            ElseIf DsComp.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", , )
                Exit Sub
            End If
            ' This address has no GSTIN. ProfitLossReport rebuilds its own before it uses the
            ' field.
            companyAddress = Trim(DsComp.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("City")) & " - " & Trim(DsComp.Tables(0).Rows(0).Item("Zip_Code"))

            SqlP.ParameterName = "@Strcon" 'sends parameter to the Stored procedure
            SqlP.DbType = WovenServ.DbType.String
            SqlP.Value = Condition("Wherecond")
            SqlPara = New WovenServ.SqlParameter() {SqlP}
            StrSql = wovenCollServ.FillDatasetFromProcedure("USP_ProfitLossReport", SqlPara).OuterXml        'calling Fill Dataset From procedure
            ds = GetDataSet(StrSql, "")
            If ds Is Nothing Then
                clearItemsBillWise()
                MsgBox("Records Not Found", , )
                Exit Sub
            ElseIf ds.Tables.Count = 0 Then
                clearItemsBillWise()
                MsgBox("Records Not Found", , )
                Exit Sub
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                clearItemsBillWise()
                MsgBox("Records Not Found", , )
                Exit Sub
            End If
            Dim LastRow As Integer
            Dim i As Integer
            SalesAmtT = 0
            PurAmtT = 0
            PftAmtT = 0
            PftPerT = 0

            ' Zeroing first removes the previous load's cells and colours before the grid is
            ' resized to the row count.
            GridBillWisePL.MaxRows = 0
            With GridBillWisePL
                .MaxRows = ds.Tables(0).Rows.Count
                For i = 0 To GridBillWisePL.MaxRows - 1
                    ' Spread rows are 1-based while DataTable rows are 0-based, hence i + 1.
                    .Row = i + 1
                    .Col = COLBillNo
                    .Text = Trim(ds.Tables(0).Rows(i).Item("Sales_Bill_No"))
                    ' The bill id is kept in the cell's CellTag so a double-click can open that
                    ' bill.
                    .CellTag = Trim(ds.Tables(0).Rows(i).Item("Sales_Bill_Id"))
                    .Col = COLBillDate
                    .Text = Trim(ds.Tables(0).Rows(i).Item("Sales_Bill_Date"))
                    .Col = COLCustomer
                    .Text = Trim(ds.Tables(0).Rows(i).Item("Customer_Name"))
                    .Col = COLSalesAmtWOT
                    .Text = Val(ds.Tables(0).Rows(i).Item("SalesAmt"))
                    SalesAmtT += Val(ds.Tables(0).Rows(i).Item("SalesAmt"))
                    .Col = COLPurAmt
                    .Text = Val(ds.Tables(0).Rows(i).Item("PurchaseAmt"))
                    PurAmtT += Val(ds.Tables(0).Rows(i).Item("PurchaseAmt"))
                    PfAmt = Val(ds.Tables(0).Rows(i).Item("PurchaseAmt"))
                    .Col = COLProfitAmt
                    ' Profit is sales minus purchase. Example: sales 1200 and purchase 1000 give
                    ' 200, the profit colour, and 200 / 1000 * 100 = 20.00 in the percent column.
                    .Text = Val(ds.Tables(0).Rows(i).Item("SalesAmt")) - Val(ds.Tables(0).Rows(i).Item("PurchaseAmt"))
                    PftAmtT += (Val(ds.Tables(0).Rows(i).Item("SalesAmt")) - Val(ds.Tables(0).Rows(i).Item("PurchaseAmt")))
                    ' The test reads the profit cell just written. A profit of exactly zero keeps
                    ' the default colour.
                    If Val(.Text) > 0.0 Then
                        .BackColor = System.Drawing.ColorTranslator.FromHtml("#0dba18")
                    ElseIf Val(.Text) < 0.0 Then
                        .BackColor = System.Drawing.ColorTranslator.FromHtml("#f2604d")
                    End If
                    .Col = COLProfitPer
                    ' A zero purchase amount would make the division fail, so the percent is shown
                    ' as 100 whatever the sales figure.
                    If Val(PfAmt) = 0.0 Then
                        .Text = 100
                    Else
                        .Text = Format(((Val(ds.Tables(0).Rows(i).Item("SalesAmt")) - Val(ds.Tables(0).Rows(i).Item("PurchaseAmt"))) / Val(ds.Tables(0).Rows(i).Item("PurchaseAmt")) * 100), "#0.00")
                    End If
                Next
            End With
            ' The overall percent is computed only when the total profit is positive; otherwise it
            ' stays 0.
            If Val(PftAmtT) > 0.0 Then
                PftPerT += Format(Val(PftAmtT) / Val(PurAmtT) * 100, "#0.00")
            End If
            'total
            GridBillWisePL.MaxRows = GridBillWisePL.MaxRows + 2          ' For Total Purpose
            ' Two rows were added: a blank spacer after the bills, and the last row for the
            ' totals.
            LastRow = GridBillWisePL.MaxRows
            With GridBillWisePL
                .Row = LastRow
                .Col = 1
                ' Merges columns 1 to 3 of the last row into one cell, so the "Total" label spans
                ' bill number, date and customer.
                .AddCellSpan(1, LastRow, 3, 1)
                .Text = Trim("Total")
                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True
                .Row = LastRow              'TOTAL KEEPING IN FOOTER
                .Col = COLSalesAmtWOT
                .Text = Format(Val(SalesAmtT), "#0.00")
                .FontBold = True
                .Row = LastRow              'TOTAL KEEPING IN FOOTER
                .Col = COLPurAmt
                .Text = Format(Val(PurAmtT), "#0.00")
                .FontBold = True
                .Row = LastRow              'TOTAL KEEPING IN FOOTER
                .Col = COLProfitAmt
                .Text = Format(Val(PftAmtT), "#0.00")
                ' The total profit cell gets the same profit or loss colouring as the bill rows.
                If Val(PftAmtT) > 0.0 Then
                    .BackColor = System.Drawing.ColorTranslator.FromHtml("#0dba18")
                ElseIf Val(PftAmtT) < 0.0 Then
                    .BackColor = System.Drawing.ColorTranslator.FromHtml("#f2604d")
                End If
                .FontBold = True
            End With

            ' The totals are zeroed once they are written into the grid, so the next load starts
            ' from zero.
            SalesAmtT = 0
            PurAmtT = 0
            PftAmtT = 0
            PftPerT = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A double-click on the bill-number column stores that row's bill id in the shared
    ''' RSalesbillId. If the id is positive, it opens a FormSalesBill tagged "SalesRegister". The id
    ''' is stored even when it is 0, before the early exit.
    ''' </summary>
    Private Sub GridBillWisePL_DblClick(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridBillWisePL.DblClick
        With GridBillWisePL
            ' Points the grid at the active row so CellTag is read from the row that was clicked.
            .Row = .ActiveRow
            If .ActiveCol = COLBillNo Then
                .Col = COLBillNo
                RSalesbillId = Val(.CellTag)
                If Not Val(.CellTag) > 0 Then
                    Exit Sub
                Else
                    Dim vform = New FormSalesBill
                    vform.Tag = "SalesRegister"
                    vform.Show()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Simulates F2 so a label click opens the branch lookup.
    ''' </summary>
    Private Sub lblBranchName_Click(sender As Object, e As EventArgs) Handles lblBranchName.Click
        Dim eve As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtBranchName_KeyDown(sender, eve)
    End Sub

    ''' <summary>
    ''' The branch search is limited to the session company (gblCompId), not the company chosen in
    ''' TextBoxCompany.
    ''' </summary>
    Private Sub Branch_Help()
        Dim StrCondition As String
        Dim ClsObj As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CompanyBranchType = New clsGblSearch.ELMEVEX_CompanyBranchType
        StrCondition = ""
        Try
            StrCondition += " And TCM.Company_Id= " & Val(gblCompId)
            Ret = ClsObj.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), StrCondition)
            If Ret.Ret = True Then
                txtBranchName.Text = Trim(Ret.Branch_Name)
                txtBranchName.Tag = Val(Ret.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub txtBranchName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Branch_Help()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the branch box sets its Tag to 0 and also empties the grid. Clearing the customer
    ''' box leaves the grid as it is.
    ''' </summary>
    Private Sub txtBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBranchName.KeyUp
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
            GridBillWisePL.MaxRows = 0
            GridBillWisePL.MaxRows = 10
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Closing is handed to the shared Esc_FormClosing with this form and its title.
    ''' </summary>
    Private Sub FormProfitLossReportBillWise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' The form's KeyDown sees Escape only when KeyPreview is on; if it is off, a focused control
    ''' takes the key first.
    ''' </summary>
    Private Sub FormProfitLossReportBillWise_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Index 1 copies the To date into From and locks To, so DTPFrom is the single day. Indexes 2
    ''' and 3 lock From at the first day of the current month or year. That text is in
    ''' day/month/year order, so how it is read depends on the current culture's date format.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then
            DTPFrom.Enabled = True
            DTPTo.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then  'On date
            DTPFrom.Text = DTPTo.Text
            DTPFrom.Enabled = True
            DTPTo.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then  'Monthtodate
            DTPFrom.Enabled = False
            DTPFrom.Text = "01/" & Today.Month.ToString & "/" & Today.Year.ToString
            DTPTo.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then  'Yeartodate
            DTPFrom.Enabled = False
            DTPFrom.Text = "01/01/" & Today.Year.ToString
            DTPTo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' A minimized form gets the tool-window border. When restored to normal it gets the sizable
    ''' border back.
    ''' </summary>
    Private Sub FormProfitLossReportBillWise_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If

    End Sub
End Class
End Namespace
