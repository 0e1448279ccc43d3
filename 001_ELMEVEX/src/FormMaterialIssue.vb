' Runs a material-issue report from a form. The user picks an item, a category, a company and a
' date mode, and each report method turns those choices into a SQL condition fragment. The
' fragment goes to a WovenService stored procedure, and the XML that comes back is turned into a
' DataSet that either fills GrdDtls or feeds an RDLC viewer. The choices are kept as record ids in
' the text boxes' Tag values, where an empty Tag counts as 0 under Val and drops that filter. The
' Show Report button calls DailyStockStatement_Report. Load and Cancel both call Init to reset the
' form.
Namespace ELMEVEX
Public Class FormMaterialIssue
    ''' <summary>
    ''' Shared condition buffer. Item_Help and Condition overwrite it, and Category_Help and
    ''' Company_Help declare their own local StrCond that hides this field.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Address text for report headers. Activated rebuilds it from the global company details, and
    ''' the RDLC report methods rebuild it from the company header procedure, so whichever ran last
    ''' wins.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>
    ''' Grid column positions, 1-based. DailyStockStatement_Report writes these same positions 1 to
    ''' 9 using literal numbers rather than these names.
    ''' </summary>
    Const COLLedger = 1
    Const COLProduct = 2
    Const COLDONo = 3
    Const COLDODate = 4
    Const COLDOQty = 5
    Const COLUnit = 6
    Const COLBillNo = 7
    Const COLBillDate = 8
    Const COLBillQty = 9

    Private Sub Init()
        ' ClearText runs first, so the company values set just below replace the ones ClearText
        ' writes.
        ClearText()
        Enable_Disable_Controls(False)

        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)

        TextBoxItem.Focus()
    End Sub
    Private Sub ClearText()
        StrCond = ""
        ' Both pickers start on the same day, so a first report covers a one-day range.
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxItem.Text = ""
        TextBoxItem.Tag = ""
        TextBoxCompany.Text = Val(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompId)

        TextBoxCategory.Text = ""
        TextBoxCategory.Tag = ""
        ' Index 0 means a From-To range. Setting it raises SelectedIndexChanged, which enables
        ' both pickers when the index actually changes.
        ComboBoxDateType.SelectedIndex = 0

        ' Setting MaxRows to 0 drops every existing row, and 10 then gives a blank grid of ten
        ' empty rows.
        GrdDtls.MaxRows = 0
        GrdDtls.MaxRows = 10
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
    End Sub
    Private Sub Item_Help()
        Dim StrHelp As String
        Dim clsHlp As New clsGblSearch()
        Dim typHlp As clsGblSearch.ELMEVEX_ProductDetailsType


        typHlp = New clsGblSearch.ELMEVEX_ProductDetailsType
        Try
            StrCond = ""
            ' A category chosen first narrows the item lookup. For example, Tag 4 adds " And
            ' Category_Id=4", while an empty Tag gives Val 0 and adds nothing.
            If Val(TextBoxCategory.Tag) <> 0 Then
                StrCond = StrCond & " And Category_Id=" & Val(TextBoxCategory.Tag)
            End If

            ' The lookup only offers items marked active, filtered on the V alias used inside the
            ' search query.
            StrCond = StrCond & " and V.Active = 'Y'"

            typHlp = clsHlp.ELMEVEX_ProductDetailsHelp(Trim(TextBoxItem.Text), StrCond, "")
            ' After the lookup, the field is left holding only the category part, without the
            ' Active filter. Condition clears it again before building any report filter.
            StrCond = ""
            If Val(TextBoxCategory.Tag) <> 0 Then
                StrCond = StrCond & " And Category_Id=" & Val(TextBoxCategory.Tag)
            End If

            ' The text and Tag change only when the user confirms a choice in the help, so
            ' cancelling keeps the previous item.
            If typHlp.Ret = True Then
                TextBoxItem.Text = Trim(typHlp.Product_Details_Description)
                TextBoxItem.Tag = Val(typHlp.Product_Details_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    Private Sub Category_Help()
        Dim StrHelp As String
        Dim StrCond As String = ""
        Dim clsHlp As New clsGblSearch()
        Dim typHlp As clsGblSearch.ELMEVEX_ProductCategoryType
        typHlp = New clsGblSearch.ELMEVEX_ProductCategoryType
        Try
            ' Only active categories are offered. The filter is built in the local StrCond, so the
            ' form-level field is left untouched.
            StrCond = StrCond & " and Active = 'Y'"
            typHlp = clsHlp.ELMEVEX_ProductCategoryHelp(Trim(TextBoxCategory.Text), StrCond)
            If typHlp.Ret = True Then
                TextBoxCategory.Text = Trim(typHlp.Category_Description)
                TextBoxCategory.Tag = Val(typHlp.Category_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the WHERE fragment for a named report. Every piece begins with " and ", so the
    ''' procedure can append the result after its own condition. A name not listed here returns
    ''' whatever StrCond last held.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        Select Case RptName
            Case "DailyStockStatement"
                StrCond = ""
                StrCond = StrCond & " and SBH.Company_Id = " & Val(gblCompDet.CompanyId) & ""
                StrCond = StrCond & " and SBH.CBranch_Id = " & Val(gblBranchDet.Branch_Id) & ""

                If Val(TextBoxItem.Tag) <> 0 Then
                    StrCond = StrCond & " and PDM.Product_Details_Id = " & Val(TextBoxItem.Tag) & ""
                End If

                ' Index 1 is a single date and every other index is a range. Style 112 renders the
                ' date as yyyymmdd text, so DtToYMD must produce the same format for the string
                ' equality or BETWEEN to match.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar(20),Sales_Bill_Date,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar(20),Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

                If Val(TextBoxCategory.Tag) <> 0 Then
                    StrCond = StrCond & " and PDM.Category_Id = " & Val(TextBoxCategory.Tag) & ""
                End If
            Case "StockDetails"
                StrCond = ""

                If Val(TextBoxItem.Tag) <> 0 Then
                    StrCond = StrCond & "  and  PDM.Product_Details_Id = " & Val(TextBoxItem.Tag) & ""
                End If

                ' Unlike the daily case, this filter has no date or category part, and it reads
                ' the company from gblCompId.
                StrCond = StrCond & " and INO.CompanyId = " & Val(gblCompId) & " and INO.BranchId = " & Val(gblBranchDet.Branch_Id) & ""
        End Select

        Return StrCond
    End Function

    Private Function DailyStockStatement_Report()
        Try
            Dim StrAry() As String
            Dim xmlStr As String
            Dim xmlDoc As New Xml.XmlDocument
            Dim service As New ELMEVEX.WovenServ.WovenService
            Dim apm_Param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim apr_Param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim apm_Param1(0) As ELMEVEX.WovenServ.SqlParameter
            Dim apr_Param1(0) As ELMEVEX.WovenServ.SqlParameter
            Dim dsCompany As New DataSet

            Dim strcon As String = ""

            ' Assembles the filter by hand instead of calling Condition. With item Tag 12,
            ' category Tag 0 and SelectedIndex 1, the result is " and Product_Details_Id=12 and
            ' convert(...)=" plus the From date, followed by the company and branch parts.
            If Val(TextBoxItem.Tag) <> 0 Then
                strcon = strcon & " and Product_Details_Id=" & Val(TextBoxItem.Tag).ToString
            End If

            ' For indexes 2 and 3 only the To picker is enabled, yet the From picker's current
            ' value still forms the start of the range.
            If ComboBoxDateType.SelectedIndex = 1 Then
                strcon = strcon & " and convert(varchar(10),VoucherDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
            Else
                strcon = strcon & " and convert(varchar(10),VoucherDate,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            End If

            If Val(TextBoxCategory.Tag) <> 0 Then
                ' Category has no column of its own here, so it is matched through a subquery on
                ' the product master.
                strcon = strcon & " and Product_Details_Id in (select Product_Details_Id from ELMEVEX_Product_Details_MST where Category_Id=" & Val(TextBoxCategory.Tag).ToString & ")"
            End If

            ' Company and branch come from the globals gblCompId and gblBranchId. The company
            ' picked in TextBoxCompany does not change this filter.
            strcon = strcon & " and D.Company_Id=" & gblCompId.ToString
            strcon = strcon & " and BranchId=" & gblBranchId.ToString

            apr_Param(0) = New ELMEVEX.WovenServ.SqlParameter
            apr_Param(0).ParameterName = "@Strcon"
            apr_Param(0).DbType = ELMEVEX.WovenServ.DbType.String
            apr_Param(0).Value = strcon.ToString

            ' The whole filter travels as the single string parameter @Strcon. OuterXml serialises
            ' the returned XML so that GetDataSet can rebuild it as a DataSet.
            xmlStr = service.FillDatasetFromProcedure("USPMaterialIssueReport", apr_Param).OuterXml
            ds = GetDataSet(XmlString:=xmlStr)

            ' Three separate checks (no DataSet, no table, no rows) each show the same message.
            ' Each also resets the grid to ten blank rows, so results from an earlier run are not
            ' left on screen.
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                GrdDtls.MaxRows = 0
                GrdDtls.MaxRows = 10
                Exit Function
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                GrdDtls.MaxRows = 0
                GrdDtls.MaxRows = 10
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                GrdDtls.MaxRows = 0
                GrdDtls.MaxRows = 10
                Exit Function
            End If
            With GrdDtls
                .MaxRows = 0
                ' Grid rows are 1-based while DataTable rows are 0-based, hence Row = i + 1. For
                ' example, three result rows fill grid rows 1 to 3.
                .MaxRows = ds.Tables(0).Rows.Count
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    .Row = i + 1
                    .Col = 1
                    .Text = ds.Tables(0).Rows(i)("Customer_Name")
                    .Col = 2
                    .Text = ds.Tables(0).Rows(i)("Product")
                    ' Columns 3 to 5 are filled only when DVoucherNo is non-zero, and otherwise
                    ' blanked. A row with only the other voucher therefore shows empty cells here.
                    If Val(ds.Tables(0).Rows(i)("DVoucherNo")) <> 0 Then
                        .Col = 3
                        .Text = ds.Tables(0).Rows(i)("DVoucherNo")
                        .Col = 4
                        ' Columns 4 and 8 both take the same VoucherDate field of the row.
                        .Text = ds.Tables(0).Rows(i)("VoucherDate")
                        .Col = 5
                        .Text = ds.Tables(0).Rows(i)("DQty")
                    Else
                        .Col = 3
                        .Text = ""
                        .Col = 4
                        .Text = ""
                        .Col = 5
                        .Text = ""
                    End If

                    .Col = 6
                    .Text = ds.Tables(0).Rows(i)("UOM")
                    ' Columns 7 to 9 follow the same rule for SVoucherNo, compared directly with 0
                    ' rather than through Val.
                    If ds.Tables(0).Rows(i)("SVoucherNo") <> 0 Then
                        .Col = 7
                        .Text = ds.Tables(0).Rows(i)("SVoucherNo")
                        .Col = 8
                        .Text = ds.Tables(0).Rows(i)("VoucherDate")
                        .Col = 9
                        .Text = ds.Tables(0).Rows(i)("SQty")
                    Else
                        .Col = 7
                        .Text = ""
                        .Col = 8
                        .Text = ""
                        .Col = 9
                        .Text = ""
                    End If
                Next
            End With


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Function ItemLedger_Report()
        Try
            Dim StrAry() As String
            Dim xmlStr As String
            Dim xmlDoc As New Xml.XmlDocument
            Dim service As New ELMEVEX.WovenServ.WovenService
            Dim apm_Param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim apr_Param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim apm_Param1(0) As ELMEVEX.WovenServ.SqlParameter
            Dim apr_Param1(0) As ELMEVEX.WovenServ.SqlParameter
            Dim dsCompany As New DataSet


            ' Header lookup keyed on the company in TextBoxCompany.Tag. An empty Tag passes 0.
            apm_Param1(0) = New ELMEVEX.WovenServ.SqlParameter
            apm_Param1(0).ParameterName = "@Company_Id"
            apm_Param1(0).DbType = ELMEVEX.WovenServ.DbType.Int64
            apm_Param1(0).Value = Val(TextBoxCompany.Tag)

            apr_Param1(0) = New ELMEVEX.WovenServ.SqlParameter
            xmlStr = service.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", apm_Param1).OuterXml
            dsCompany = GetDataSet(XmlString:=xmlStr)


            If dsCompany Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If dsCompany.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If dsCompany.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Builds the address as "Address1,Address2,City - Zip_Code" from the first header row
            ' only.
            companyAddress = Trim(dsCompany.Tables(0).Rows(0)("Address1")) & "," & Trim(dsCompany.Tables(0).Rows(0)("Address2")) & "," & Trim(dsCompany.Tables(0).Rows(0)("City")) & " - " & Trim(dsCompany.Tables(0).Rows(0)("Zip_Code"))

            apm_Param(0) = New ELMEVEX.WovenServ.SqlParameter

            ' The method ends once this parameter is prepared. Nothing is sent with it and no
            ' report is shown.
            apm_Param(0).ParameterName = "@StrCond"
            apm_Param(0).DbType = ELMEVEX.WovenServ.DbType.Int64

        Catch ex As Exception
        End Try
    End Function
    Private Function StockDetails_Report()
        Try
            Dim StrAry() As String
            Dim xmlStr As String
            Dim xmlDoc As New Xml.XmlDocument
            Dim service As New ELMEVEX.WovenServ.WovenService
            Dim apm_Param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim apr_Param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim apm_Param1(0) As ELMEVEX.WovenServ.SqlParameter
            Dim apr_Param1(0) As ELMEVEX.WovenServ.SqlParameter
            Dim dsCompany As New DataSet


            apm_Param1(0) = New ELMEVEX.WovenServ.SqlParameter
            apm_Param1(0).ParameterName = "@Company_Id"
            apm_Param1(0).DbType = ELMEVEX.WovenServ.DbType.Int64
            ' As in ItemLedger_Report, the header comes from the company in the text box, while
            ' Condition filters stock by gblCompId. The two ids can therefore differ.
            apm_Param1(0).Value = Val(TextBoxCompany.Tag)

            apr_Param1(0) = New ELMEVEX.WovenServ.SqlParameter
            xmlStr = service.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", apm_Param1).OuterXml
            dsCompany = GetDataSet(XmlString:=xmlStr)


            If dsCompany Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If dsCompany.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If dsCompany.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            companyAddress = Trim(dsCompany.Tables(0).Rows(0)("Address1")) & "," & Trim(dsCompany.Tables(0).Rows(0)("Address2")) & "," & Trim(dsCompany.Tables(0).Rows(0)("City")) & " - " & Trim(dsCompany.Tables(0).Rows(0)("Zip_Code"))

            apm_Param(0) = New ELMEVEX.WovenServ.SqlParameter

            apm_Param(0).ParameterName = "@StrCond"
            apm_Param(0).DbType = ELMEVEX.WovenServ.DbType.String
            ' Condition("StockDetails") resets StrCond and returns the item, company and branch
            ' filter.
            apm_Param(0).Value = Condition("StockDetails")

            apr_Param(0) = New ELMEVEX.WovenServ.SqlParameter
            xmlStr = service.FillDatasetFromProcedure("USP_Stock_Details_For_AllItemsMaster_Report", apm_Param).OuterXml
            ds = GetDataSet(XmlString:=xmlStr)

            If ds Is Nothing Then
                MsgBox("Records Not Found")

                Exit Function
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")

                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")

                Exit Function
            End If
            Dim frm As New frmRDLCReportViewer
            ' The report file is loaded from an RDLC folder next to the executable, so it must be
            ' deployed there.
            Dim rptPath As String = Application.StartupPath & "\RDLC\StockDetailsForAllItemsMaster.rdlc"
            frm.ReportViewer1.LocalReport.ReportPath = rptPath

            Dim param1 As New Microsoft.Reporting.WinForms.ReportParameter
            ' Both parameter names must match parameters defined in the .rdlc file for
            ' SetParameters to accept them.
            param1.Name = "CompanyName"
            param1.Values.Add(Trim(gblCompDet.Company))

            Dim param2_Address As New Microsoft.Reporting.WinForms.ReportParameter
            param2_Address.Name = "CompanyAddress"
            param2_Address.Values.Add(Trim(companyAddress))

            Dim params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            params.Add(param1)
            params.Add(param2_Address)
            ' This data source name must match the dataset name inside the report definition.
            ' Otherwise the report has no rows bound to it.
            frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("StockDetailsForAllItemsMaster_USP_Stock_Details_For_AllItemsMaster_Report", ds.Tables(0)))

            frm.ReportViewer1.LocalReport.SetParameters(params)
            frm.ShowInTaskbar = True
            frm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frm.ReportViewer1.ZoomPercent = 100
            frm.ReportViewer1.RefreshReport()
            ' Show is non-modal, so several viewer windows can be open at once.
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the daily statement is wired to this button.
        DailyStockStatement_Report()
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub TextBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyDown
        ' F2 and Enter both open the item search, and the text typed so far is passed as the
        ' search start.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Item_Help()
        End If
    End Sub
    Private Sub TextBoxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxItem.KeyUp
        ' Once the text is emptied, the Tag is cleared as well, so Val(Tag) becomes 0 and the item
        ' filter is dropped.
        If TextBoxItem.Text = "" Then
            TextBoxItem.Text = ""
            TextBoxItem.Tag = ""
        End If
    End Sub
    Private Sub LabelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelItem.Click
        ' A fake F2 key event sends a label click down the same path as the keyboard shortcut.
        Dim eventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxItem_KeyDown(sender, eventArgs)
    End Sub
    Private Sub FormItemDetails_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form regains focus, so any address fetched by a report method is
        ' replaced on the next activation.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormItemDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    ''' <summary>
    ''' Each index decides which pickers are editable: 0 enables both, 1 only From, and 2 and 3 only
    ''' To.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerToDate.Enabled = True
        End If
    End Sub
    Private Sub Company_Help()

        Dim StrHelp As String
        Dim StrCond As String = ""
        Dim clsHlp As New clsGblSearch()
        Dim typHlp As clsGblSearch.ELMEVEX_CompanyType

        typHlp = New clsGblSearch.ELMEVEX_CompanyType
        Try
            StrCond = StrCond & " and Active = 'Y'"
            ' The text typed so far starts the search, limited to active companies through the
            ' local condition.
            typHlp = clsHlp.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), StrCond)
            If typHlp.Ret = True Then
                TextBoxCompany.Text = Trim(typHlp.Company_Name)
                TextBoxCompany.Tag = Val(typHlp.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub lablecompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lablecompany.Click
        Dim eventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        ' Reuses the KeyDown handler through a fake F2 press.
        TextBoxCompany_KeyDown(sender, eventArgs)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Trim makes whitespace-only text count as empty, clearing both the text and the company
        ' id.
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""

        End If
    End Sub

    Private Sub LabelCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCategory.Click
        Dim eventArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxCategory_KeyDown(sender, eventArgs)
    End Sub

    Private Sub TextBoxCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCategory.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Category_Help()
        End If
    End Sub

    Private Sub TextBoxCategory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCategory.KeyUp
        ' Only the Tag is reset here, which is enough to drop the category filter in every
        ' condition builder.
        If Trim(TextBoxCategory.Text) = "" Then
            TextBoxCategory.Tag = ""
        End If
    End Sub

    Private Sub FormMaterialIssue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The form's KeyDown receives keys from a focused child control only when KeyPreview is
        ' set. Close then raises FormClosing.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FormMaterialIssue_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Escape, the Exit button and the window's close box all end up here, handing the closing
        ' event args, the form and its caption to Esc_FormClosing.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormMaterialIssue_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Minimising switches to a tool-window border and restoring to Normal switches back.
        ' Maximising leaves the border as it was.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
