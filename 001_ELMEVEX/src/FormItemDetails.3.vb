' Builds SQL filter fragments and stock reports for the item details form, with data fetched as
' XML from a web service and turned into DataSets by GetDataSet. IdList turns the comma-separated
' ids kept in TextBox Tag values into a strictly numeric list, and CategoryList and Condition both
' splice that list into SQL IN clauses. Condition writes the fragment for a named report into the
' shared StrCond field and returns it. LoadGridDalityStatement and DailyStockStatement_Report both
' read the company header, which sets the shared companyAddress field, and then pass the
' "DailyStockStatement" fragment to the stock procedure; one fills GridFastMoving and the other
' opens an RDLC viewer.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Windows.Forms
Imports system.IO
Imports System.Data.SqlClient
Imports System.Xml
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class FormItemDetails
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills TextBoxCategory with the distinct categories of every item id held in TextBoxItem.Tag,
    ''' so the category filter follows the item selection. Any failure, including an item tag that
    ''' IdList cannot parse, is shown in a message box and leaves the box empty.
    ''' </summary>
    Private Function CategoryList()
        Dim xmlStr As String
        Dim xmlTemp As String

        Dim WovenService As New WovenServ.WovenService
        Dim Ds5 As New DataSet
        Dim CountDs1 As Long = 0
        Dim Temp As String
        Try

            ' The box is cleared first because the loop below uses an empty Text to recognise the
            ' first row.
            Me.TextBoxCategory.Text = ""
            xmlTemp = "select distinct category_description , category_id from ELMEVEX_View_Product_Details_Quotation where Product_Details_Id in ( " & IdList(TextBoxItem.Tag) & " ) "
            xmlStr = WovenService.ExecuteQuery(Trim(xmlTemp)).OuterXml
            Ds5 = GetDataSet(xmlStr, "")

            ' A missing result or a result with no tables leaves the category box empty.
            If Ds5 Is Nothing Then
                Exit Function
            End If
            If Ds5.Tables.Count = 0 Then
                Exit Function
            End If

            For I As Integer = 0 To Ds5.Tables(0).Rows.Count - 1
                ' Text and Tag are built as parallel lists. For example, rows (Tools, 3) and
                ' (Paint, 7) give Text "Tools , Paint" and Tag "3 , 7", which Condition later
                ' passes back through IdList.
                If Me.TextBoxCategory.Text = "" Then
                    Me.TextBoxCategory.Text = Ds5.Tables(0).Rows(I).Item("category_description")
                    Me.TextBoxCategory.Tag = Ds5.Tables(0).Rows(I).Item("category_id")
                Else
                    Me.TextBoxCategory.Text = Me.TextBoxCategory.Text & " , " & Ds5.Tables(0).Rows(I).Item("category_description")
                    Me.TextBoxCategory.Tag = Me.TextBoxCategory.Tag & " , " & Ds5.Tables(0).Rows(I).Item("category_id")
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function
    ''' <summary>
    ''' Opens the category lookup with the typed text as the search key. A successful pick replaces
    ''' any multi-category list with one category, and its id is stored in Tag as a number.
    ''' </summary>
    Private Sub Category_Help()
        Dim ELMEVEXCondition As String = ""
        Dim dsItem As New clsGblSearch
        Dim dsItemdtls As clsGblSearch.ELMEVEX_ProductCategoryType
        Try
            ' The extra filter begins with " and ", like the fragments Condition builds, so it can
            ' follow an existing condition; it limits the lookup to active categories.
            ELMEVEXCondition = ELMEVEXCondition & " and Active = 'Y'"
            dsItemdtls = dsItem.ELMEVEX_ProductCategoryHelp(Trim(Me.TextBoxCategory.Text), ELMEVEXCondition)
            If dsItemdtls.Ret = True Then
                TextBoxCategory.Text = Trim(dsItemdtls.Category_Description)
                TextBoxCategory.Tag = Val(dsItemdtls.Category_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the value on commas, parses each trimmed part as a Long with the invariant culture,
    ''' and joins the results with " , ". For example, " 12,5" becomes "12 , 5". The output holds
    ''' only digits and minus signs. A non-numeric or empty part throws FormatException, and an
    ''' out-of-range part throws OverflowException, so callers rely on their own Catch blocks.
    ''' </summary>
    Private Function IdList(ByVal Ids As Object) As String
        Dim Parts As New List(Of String)
        For Each Part As String In Convert.ToString(Ids).Split(","c)
            Parts.Add(Long.Parse(Part.Trim(), System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return String.Join(" , ", Parts)
    End Function
    Private Function Condition(ByVal RptName As String) As String
        Select Case RptName
            Case "DailyStockStatement"
                StrCond = ""
                StrCond = StrCond & " and SBH.Company_Id = " & Val(gblCompDet.CompanyId) & ""
                StrCond = StrCond & " and SBH.CBranch_Id = " & Val(gblBranchDet.Branch_Id) & ""

                ' This report filters on a single item with "=", so only the numeric value of the
                ' Tag is used, not a list.
                If Val(TextBoxItem.Tag) <> 0 Then
                    StrCond = StrCond & " and PDM.Product_Details_Id = " & Val(TextBoxItem.Tag) & ""
                End If

                ' With index 1 only the From date is matched; any other choice filters the
                ' From..To range. The dates are compared as text against style 112 output
                ' (yyyymmdd), so DtToYMD must produce the same form.
                If Me.ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar(20),Sales_Bill_Date,112) = '" & DtToYMD(Me.DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar(20),Sales_Bill_Date,112) between '" & DtToYMD(Me.DateTimePickerFromDate.Value) & "' and '" & DtToYMD(Me.DateTimePickerToDate.Value) & "'"
                End If
                If Val(TextBoxCategory.Tag) <> 0 Then
                    StrCond = StrCond & " and PDM.Category_Id = " & Val(TextBoxCategory.Tag) & ""
                End If
            Case "StockDetails"
                StrCond = ""
                If Val(TextBoxItem.Tag) <> 0 Then
                    StrCond = StrCond & "  and  PDM.Product_Details_Id in ( " & IdList(TextBoxItem.Tag) & " )"
                End If
                ' Val reads only the leading number of a list such as "3 , 7", giving 3. Any list
                ' whose first id is non-zero passes this check, and the whole list then goes
                ' through IdList.
                If Val(TextBoxCategory.Tag) <> 0 Then
                    StrCond = StrCond & " And pdm.Category_Id in ( " & IdList(TextBoxCategory.Tag) & " ) "
                End If

                ' The two company tests are wrapped in parentheses so that the OR does not escape
                ' the preceding AND clauses.
                StrCond = StrCond & "  and (INO.CompanyId = " & Val(gblCompId) & ""
                StrCond = StrCond & " or OP.CompanyId = " & Val(gblCompId) & ")"

            Case "ItemLedger"
                StrCond = ""

                If Val(txtBranchName.Tag) <> 0 Then
                    ' Plain assignment is enough here because StrCond was just reset.
                    StrCond = " and Branch_Id =  " & Val(txtBranchName.Tag) & ""
                End If

                If Val(TextBoxItem.Tag) <> 0 Then
                    StrCond = StrCond & " and Product_Details_Id in (" & IdList(TextBoxItem.Tag) & ")"
                End If
                StrCond = StrCond & " and   convert(varchar(10),InvoiceDate,112) between '" & DtToYMD(Me.DateTimePickerFromDate.Value) & "' and '" & DtToYMD(Me.DateTimePickerToDate.Value) & "'"
                StrCond = StrCond & " and Company_Id = " & Val(gblCompId) & ""

                If Val(TextBoxCustomer.Tag) <> 0 Then
                    StrCond = StrCond & " and  LedgerId =  " & Val(TextBoxCustomer.Tag) & ""
                End If
                ' The check uses the customer branch Tag, but the match is on the branch name
                ' text, with apostrophes doubled so the quoted literal stays intact.
                If Val(TextBoxCusBranch.Tag) <> 0 Then
                    StrCond = StrCond & " and Branch_Name ='" & Replace(Trim(Me.TextBoxCusBranch.Text), "'", "''") & "'"
                End If
            Case "BillWiseItemDetails"
                StrCond = ""
                If Val(TextBoxItem.Tag) <> 0 Then
                    StrCond = StrCond & " and pdm.Product_Details_Id in (" & IdList(TextBoxItem.Tag) & ")"
                End If
                If Val(TextBoxCustomer.Tag) <> 0 Then
                    ' The company and branch restrictions are added only when a customer is
                    ' chosen; the date range below always applies.
                    StrCond = StrCond & " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag) & " and SBH.Company_Id = " & Val(gblCompId) & " and SBH.CBranch_Id =   " & Val(gblBranchDet.Branch_Id) & ""
                End If
                StrCond = StrCond & " and   convert(varchar(10),Sales_Bill_Date,112) between '" & DtToYMD(Me.DateTimePickerFromDate.Value) & "' and '" & DtToYMD(Me.DateTimePickerToDate.Value) & "'"
        End Select
        Return StrCond
    End Function

    ''' <summary>
    ''' Fills GridFastMoving with one row per item from the stock procedure, using the same
    ''' condition as the printed daily statement. It also totals the quantities into
    ''' Qty_in_Hand_Pri.
    ''' </summary>
    Private Function LoadGridDalityStatement()
        Try
            Dim Ds5 As New DataSet
            Dim DsImage5 As New DataSet
            Dim xmlStr As String
            Dim xmlDoc As New XmlDocument
            Dim WovenService As New WovenServ.WovenService
            Dim Params() As WovenServ.SqlParameter
            Dim Param As New WovenServ.SqlParameter
            Dim Param1 As New WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim Status As Long
            Dim ASD As String
            ' Setting MaxRows to 0 clears the old rows, and 10 leaves a blank grid if any "Records
            ' Not Found" exit follows.
            GridFastMoving.MaxRows = 0
            GridFastMoving.MaxRows = 10

            Param1.ParameterName = "@Company_Id"
            Param1.DbType = WovenServ.DbType.Int64
            Param1.Value = Val(TextBoxCompany.Tag)

            Params = New WovenServ.SqlParameter() {Param1}
            xmlStr = WovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Params).OuterXml
            ds = GetDataSet(xmlStr, "")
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
            ' Produces "Address1,Address2,City - Zip_Code" in the shared companyAddress field. The
            ' header row must exist before the stock query runs.
            companyAddress = Trim(ds.Tables(0).Rows(0)("Address1")) & "," & Trim(ds.Tables(0).Rows(0)("Address2")) & "," & Trim(ds.Tables(0).Rows(0)("City")) & " - " & Trim(ds.Tables(0).Rows(0)("Zip_Code"))

            Param.ParameterName = "@StrCond"
            Param.DbType = WovenServ.DbType.String
            Param.Value = Condition("DailyStockStatement")
            Params = Nothing
            Params = New WovenServ.SqlParameter() {Param}

            xmlStr = WovenService.FillDatasetFromProcedure("USP_Stock_Details_For_AllItems_Report", Params).OuterXml
            Ds5 = GetDataSet(xmlStr, "")

            If Ds5 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf Ds5.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf Ds5.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            Else

                ' The total is reset so that repeated loads do not add to an earlier result.
                Me.Qty_in_Hand_Pri = 0
                Me.Qty_in_Hand_Sec = 0
                With GridFastMoving
                    .MaxRows = Ds5.Tables(0).Rows.Count
                    ' Grid rows and columns are 1-based, so data row i is written to grid row i +
                    ' 1.
                    For i As Integer = 0 To GridFastMoving.MaxRows - 1

                        ' ProductCodeRequired set to "Y" shows Product_Details_Code in column 1;
                        ' any other value shows ItemCode.
                        If ProductCodeRequired = "Y" Then
                            .Row = i + 1
                            .Col = 1
                            .Text = Trim(Ds5.Tables(0).Rows(i).Item("Product_Details_Code"))
                        Else
                            .Row = i + 1
                            .Col = 1
                            .Text = Trim(Ds5.Tables(0).Rows(i).Item("ItemCode"))
                        End If
                        .Row = i + 1
                        .Col = 2
                        .Text = Trim(Ds5.Tables(0).Rows(i).Item("Product_Details_Description"))

                        .Row = i + 1
                        .Col = 4
                        ' A quantity of 12.5 is displayed as "12.50", while the running total adds
                        ' the unformatted value.
                        .Text = Format(Val(Ds5.Tables(0).Rows(i).Item("Quantity")), "#0.00")
                        Me.Qty_in_Hand_Pri = Me.Qty_in_Hand_Pri + Val(Ds5.Tables(0).Rows(i).Item("Quantity"))

                        .Row = i + 1
                        .Col = 3
                        .Text = Trim(Ds5.Tables(0).Rows(i).Item("UOM_Description"))

                    Next
                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Runs the same header and stock queries as LoadGridDalityStatement, then opens a non-modal
    ''' RDLC viewer on the stock rows instead of filling the grid.
    ''' </summary>
    Private Function DailyStockStatement_Report()
        Try

            Dim Ds5 As New DataSet
            Dim xmlStr As String
            Dim xmlDoc As New XmlDocument
            Dim WovenService As New WovenServ.WovenService
            Dim Params() As WovenServ.SqlParameter
            Dim Param As New WovenServ.SqlParameter
            Dim Param1 As New WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim Status As Long
            Dim ASD As String

            Param1.ParameterName = "@Company_Id"
            Param1.DbType = WovenServ.DbType.Int64
            Param1.Value = Val(TextBoxCompany.Tag)

            Params = New WovenServ.SqlParameter() {Param1}
            xmlStr = WovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Params).OuterXml
            ds = GetDataSet(xmlStr, "")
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
            companyAddress = Trim(ds.Tables(0).Rows(0)("Address1")) & "," & Trim(ds.Tables(0).Rows(0)("Address2")) & "," & Trim(ds.Tables(0).Rows(0)("City")) & " - " & Trim(ds.Tables(0).Rows(0)("Zip_Code"))

            Param.ParameterName = "@StrCond"
            Param.DbType = WovenServ.DbType.String
            Param.Value = Condition("DailyStockStatement")
            Params = New WovenServ.SqlParameter() {Param}

            xmlStr = WovenService.FillDatasetFromProcedure("USP_Stock_Details_For_AllItems_Report", Params).OuterXml
            Ds5 = GetDataSet(xmlStr, "")

            If Ds5 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf Ds5.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf Ds5.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            Else

                Dim ReportView As New frmRDLCReportViewer
                ' The report file is located relative to the executable's folder, so an RDLC
                ' subfolder must be deployed beside it.
                Dim ReportPath As String = Application.StartupPath & "\RDLC\StockDetailsForAllItems.rdlc"
                ReportView.ReportViewer1.LocalReport.ReportPath = ReportPath

                Dim param30 As New ReportParameter
                param30.Name = "CompanyName"
                param30.Values.Add(Trim(gblCompDet.Company))

                Dim param31 As New ReportParameter
                param31.Name = "CompanyAddress"
                param31.Values.Add(Trim(companyAddress))

                Dim param33 As New ReportParameter
                param33.Name = "date"
                ' The date text comes from the pickers' displayed Text, not from the yyyymmdd form
                ' used in the query.
                param33.Values.Add(" Between  " & Trim(Me.DateTimePickerFromDate.Text) & "  and  " & Trim(Me.DateTimePickerToDate.Text))

                Dim param34 As New ReportParameter
                param34.Name = "ProductCodeRequired"
                param34.Values.Add(Trim(ProductCodeRequired))

                Dim param3 As New List(Of ReportParameter)

                param3.Add(param30)
                param3.Add(param31)
                param3.Add(param33)
                param3.Add(param34)

                ' The ReportDataSource name must match the dataset name declared inside the RDLC
                ' file, or the report cannot bind the rows.
                ReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("StockDetailsForAllItmes_Report_USP_Stock_Details_For_AllItems_Report", Ds5.Tables(0)))
                ' Parameters are set after ReportPath because they are checked against the
                ' parameters the loaded report declares.
                ReportView.ReportViewer1.LocalReport.SetParameters(param3)
                ReportView.ShowInTaskbar = True
                ReportView.ReportViewer1.ZoomMode = ZoomMode.PageWidth
                ReportView.ReportViewer1.ZoomPercent = 100
                ReportView.ReportViewer1.RefreshReport()
                ReportView.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
End Namespace
