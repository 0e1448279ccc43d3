' Exports a sales register to an Excel worksheet and builds the SQL filter text for the log and
' sales reports. Condition reads the customer, invoice, date-type and date controls into a string
' of AND clauses kept in the shared StrCond. ExcelSalesRegisterPrint first loads the company
' header through the WovenService procedure call. It then sends Condition("SalesRegister") with
' TAX1, TAX2 and the company id to the sales-register procedure and turns each XML reply into a
' DataSet with GetDataSet. It writes one bordered row per bill under a five-row header, adds a
' totals row, and saves and opens the workbook at a path the user picks.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports ELMEVEX.modCommon
Imports ELMEVEX.WovenServ
Imports ELMEVEX.PrintClass
Imports System.Math

Namespace ELMEVEX
Partial Public Class FormGSTR1
    Inherits System.Windows.Forms.Form

#Region "Print"

    ''' <summary>
    ''' Filter text for the named log report (ALL, FAILED, SUCCESSFUL): customer and LogbyDate on
    ''' the chosen date or range; "SalesRegister" picks the sales bills (SBH) by customer, bill and
    ''' dates as GSTR1_Rdlc does. Any other name gives "", no filter.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' StrCond is reset before anything is added, so clauses from an earlier call never leak
        ' into this one.
        StrCond = ""
        Select Case RptName
            Case "ALL", "FAILED", "SUCCESSFUL"
                ' A customer Tag that Val reads as 0 adds no customer clause, so the report covers
                ' all customers.
                If Val(txtCustomer.Tag) <> 0 Then StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                ' FAILED and SUCCESSFUL test the same Status text with <> and =, so together they
                ' split the ALL rows with nothing shared.
                If RptName = "FAILED" Then StrCond = StrCond & " and Status <> 'Mail Sent Sucessfully'"
                If RptName = "SUCCESSFUL" Then StrCond = StrCond & " and Status = 'Mail Sent Sucessfully'"
                ' Index 1 compares against the from-date alone; every other index uses the from/to
                ' pair, and BETWEEN keeps both end dates.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    ' Style 112 turns LogbyDate into yyyymmdd text and the compare is done on
                    ' strings, so DtToYMD must give the same digit layout for rows to match.
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            ' This branch ignores ComboBoxDateType and filters on dates only when ChkFromDate is
            ' ticked, always as a from/to range on Sales_Bill_Date.
            Case "SalesRegister"
                If Val(txtCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(txtCustomer.Tag)
                If Val(txtInvoiceNo.Tag) <> 0 Then StrCond = StrCond & " and SBH.Sales_Bill_Id = " & Val(txtInvoiceNo.Tag)
                If ChkFromDate.Checked = True Then StrCond = StrCond & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
        End Select
        ' Each clause starts with " and ", so the result is either empty or a chain of AND
        ' conditions with no leading WHERE.
        Condition = StrCond
    End Function

    ''' <summary>
    ''' Runs two procedure calls, company header first and then the register rows, and stops with
    ''' "Records Not Found" if either returns nothing. Only after both succeed does it build the
    ''' sheet, so a failed lookup never starts Excel.
    ''' </summary>
    Private Function ExcelSalesRegisterPrint()
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xmlstring As String
        Dim objWS As New WovenService
        Dim _Param(-1) As SqlParameter


        Try
            Application.DoEvents()
            objWS = New WovenService
            Application.DoEvents()
            Application.DoEvents()
            Dim ds1 As New DataSet
            Dim sqlp1 As New SqlParameter
            Dim sqlp2 As New SqlParameter
            Dim sqlp3 As New SqlParameter
            Dim sqlp7 As New SqlParameter
            Dim sqlp4 As New SqlParameter
            Dim sqlp8 As New SqlParameter
            Dim sqlp5 As New SqlParameter
            Dim Dset As New DataSet
            ' The company header is fetched first because its name and address fill rows 1 and 2
            ' of the sheet.
            sqlp5.ParameterName = "@Company_Id"
            sqlp5.DbType = DbType.Int64
            sqlp5.Value = Val(txtCompany.Tag)
            ReDim _Param(0)
            _Param(0) = sqlp5
            Application.DoEvents()
            xmlstring = objWS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", _Param).OuterXml
            Application.DoEvents()
            ' GetDataSet parses the XML text that FillDatasetFromProcedure returned, and the
            ' checks below read its first table.
            Dset = GetDataSet(xmlstring, "")

            ' Nothing, no tables and no rows are treated alike; Exit Function inside Try still
            ' passes through Finally, so the cursor is restored.
            If Dset Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf Dset.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf Dset.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            Application.DoEvents()
            ' Produces "Address1,Address2,City - Zip_Code" from the first header row, with each
            ' part trimmed.
            companyAddress = Trim((Dset.Tables(0).Rows(0).Item("Address1"))) & "," & Trim((Dset.Tables(0).Rows(0).Item("Address2"))) & "," & Trim((Dset.Tables(0).Rows(0).Item("City"))) & " - " & Trim((Dset.Tables(0).Rows(0).Item("Zip_Code")))

            sqlp1.ParameterName = "@Strcond"
            sqlp1.DbType = DbType.String
            ' The whole filter travels to the procedure as a single text parameter, built from the
            ' same controls Condition reads.
            sqlp1.Value = Condition("SalesRegister")
            sqlp2.ParameterName = "@VatPer1"
            sqlp2.DbType = DbType.Double
            ' TAX1 and TAX2 are also used below in the captions of columns 5 to 8 and to decide
            ' which rows get a computed tax in columns 6 and 8.
            sqlp2.Value = TAX1
            sqlp3.ParameterName = "@VatPer2"
            sqlp3.DbType = DbType.Double
            sqlp3.Value = TAX2

            sqlp4.ParameterName = "@Company_Id"
            sqlp4.DbType = DbType.String
            sqlp4.Value = Val(txtCompany.Tag)

            Application.DoEvents()
            ' ReDim without Preserve throws away the one-slot company array and makes four fresh
            ' slots for this call.
            ReDim _Param(3)
            _Param(0) = sqlp1
            _Param(1) = sqlp2
            _Param(2) = sqlp3
            _Param(3) = sqlp4
            Application.DoEvents()

            xmlstring = objWS.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", _Param).OuterXml
            Application.DoEvents()
            ds1 = GetDataSet(xmlstring, "")
            Application.DoEvents()
            If ds1 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim weavingShed = ""
            weavingShed = Trim((Dset.Tables(0).Rows(0).Item("Company_Name")))
            Dim weavingshedPAN As String = ""

            Dim Customer As String = ""
            If Val(txtCustomer.Tag) = 0 Then
                Customer = ""
            Else
                Customer = " For the Customer : " & Trim(txtCustomer.Text)
            End If
            Application.DoEvents()
            Application.DoEvents()

            ' A new Excel instance gets a new workbook and an added worksheet; all cells below are
            ' written through COM on that sheet.
            Dim excelApp As Excel.Application = New Excel.ApplicationClass()
            Dim xlWorkSheet As Excel.Worksheet = excelApp.Workbooks.Add.Worksheets.Add
            With xlWorkSheet
                ' Fourteen widths match columns A to N, the span that every merged header row and
                ' the totals row use.
                .Columns(1).ColumnWidth = 39.3
                .Columns(2).ColumnWidth = 6
                .Columns(3).ColumnWidth = 10.84
                .Columns(4).ColumnWidth = 8.23
                .Columns(5).ColumnWidth = 10.29
                .Columns(6).ColumnWidth = 8
                .Columns(7).ColumnWidth = 10.29
                .Columns(8).ColumnWidth = 8
                .Columns(9).ColumnWidth = 7.29
                .Columns(10).ColumnWidth = 7.71

                .Columns(11).ColumnWidth = 11.41
                .Columns(12).ColumnWidth = 12.59
                .Columns(13).ColumnWidth = 13.14
                .Columns(14).ColumnWidth = 8.43
                .UsedRange.Font.Name = "Arial"
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(System.Drawing.Color.White)

                ' Rows 1 to 3 each merge A:N into one banner cell holding the company name, the
                ' address, and the weavingshedPAN text.
                .Cells(1, 1).Value = Trim(weavingShed)
                .Range("A1:N1").Merge()
                .Range("A1:N1").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(1, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A1:N1").Font.Size = 11
                .Range("A1:N1").Font.Bold = True

                .Cells(2, 1).Value = Trim(companyAddress)
                .Range("A2:N2").Merge()
                .Cells(2, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A2:N2").Font.Size = 9
                .Range("A2:N2").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 1).Value = Trim(weavingshedPAN)
                .Range("A3:N3").Merge()
                .Cells(3, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A3:N3").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A3:N3").Font.Size = 9
                .Range("A3:N3").Font.Bold = True
                .Range("A3:N3").Font.Name = "Arial"

                ' Row 4 is merged and bordered with no value, leaving a blank band between the
                ' banner and the column captions.
                .Range("A4:N4").Merge()
                .Range("A4:N4").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 1).Value = "Customer Name"
                .Cells(5, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 2).Value = "Bill No"
                .Cells(5, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 3).Value = "Bill Date"
                .Cells(5, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 4).Value = "Discount"
                .Cells(5, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' The captions embed the rates, so with TAX1 = 5 column 5 reads "VAT 5% Amount"
                ' and column 6 "VAT 5%".
                .Cells(5, 5).Value = "VAT " & TAX1.ToString() & "% Amount"
                .Cells(5, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 6).Value = "VAT " & TAX1.ToString() & "%"
                .Cells(5, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 7).Value = "VAT " & TAX2.ToString() & "% Amount"
                .Cells(5, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 8).Value = "VAT " & TAX2.ToString() & "%"
                .Cells(5, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 9).Value = "Total Vat"
                .Cells(5, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 10).Value = "Total CST"
                .Cells(5, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 11).Value = "Non Taxable Amount"
                .Cells(5, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 12).Value = "Sales Amount (With Tax)"
                .Cells(5, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 13).Value = "Sales Amount (With out Tax)"
                .Cells(5, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 14).Value = "Cancelled"
                .Cells(5, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Caption row 5 wraps and centres its text, so long captions such as "Sales Amount
                ' (With out Tax)" fit the narrow widths set above.
                .Range("A5:N5").WrapText = True
                .Range("A5:N5").Font.Size = 10
                .Range("A5:N5").Font.Bold = True
                .Range("A5:N5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:N5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:N5").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' i starts at 5 and is raised before each write, so the first bill lands on row 6
                ' and i ends on the last data row.
                Dim i As Integer = 5
                For Each dr As DataRow In ds1.Tables(0).Rows
                    i = i + 1

                    Application.DoEvents()

                    .Cells(i, 1).Value = dr("Customer_Name")
                    .Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 2).Value = dr("Sales_Bill_No")
                    .Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 3).NumberFormat = "MM/dd/yyyy"
                    .Cells(i, 3).Value = dr("Sales_Bill_Date").ToString()
                    .Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Zero amounts are written as "" rather than 0, so empty cells show where a
                    ' bill has no discount or tax.
                    .Cells(i, 4).Value = IIf(Val(dr("Discount_Amount")) <> 0, Val(dr("Discount_Amount")), "")
                    .Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 5).Value = IIf(Val(dr("VATAmount1")) <> 0, Val(dr("VATAmount1")), "")
                    .Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Filled only when the row's VATPer1 equals TAX1: with VATAmount1 = 1000 and
                    ' TAX1 = 5 the cell gets 1000 * 5 / 100 = 50, and a zero product gives "".
                    .Cells(i, 6).Value = IIf(dr("VATPer1") = TAX1, IIf((Val(dr("VATAmount1") * Val(TAX1))) / 100 = 0, "", (dr("VATAmount1") * TAX1) / 100), "")
                    .Cells(i, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 7).Value = IIf(Val(dr("VATAmount2")) <> 0, Val(dr("VATAmount2")), "")
                    .Cells(i, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Same rule for the second rate: the tax is VATAmount2 * TAX2 / 100 when
                    ' VATPer2 equals TAX2, otherwise blank.
                    .Cells(i, 8).Value = IIf((dr("VATPer2") = TAX2), IIf((Val(dr("VATAmount2") * Val(TAX2))) / 100 = 0, "", (Val(dr("VATAmount2")) * Val(TAX2)) / 100), "")
                    .Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 9).Value = IIf(Val(dr("Total_VatAmount")) <> 0, Val(dr("Total_VatAmount")), "")
                    .Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 10).Value = IIf(Val(dr("CST_Amount")) <> 0, Val(dr("CST_Amount")), "")
                    .Cells(i, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 11).Value = IIf(Val(dr("NonTaxAmount")) <> 0, Val(dr("NonTaxAmount")), "")
                    .Cells(i, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 12).Value = IIf((Val(dr("SalesAmt")) <> 0), Val(dr("SalesAmt")), "")
                    .Cells(i, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The pre-tax amount is SalesAmt minus Total_VatAmount minus CST_Amount, e.g.
                    ' 1180 - 180 - 0 = 1000; a zero result is left blank.
                    .Cells(i, 13).Value = IIf((Val(dr("SalesAmt")) - Val(dr("Total_VatAmount")) - Val(dr("CST_Amount")) <> 0), Val(dr("SalesAmt")) - Val(dr("Total_VatAmount")) - Val(dr("CST_Amount")), "")
                    .Cells(i, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 14).Value = IIf((Val(dr("Cancel_Amount")) <> 0), Val(dr("Cancel_Amount")), "")
                    .Cells(i, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    Application.DoEvents()
                Next
                ' Totals go one row below the last bill; with three bills i is 8, so row 9 gets
                ' =SUM(D5:D8). The range starts at caption row 5, whose text SUM skips.
                .Cells(i + 1, 4).Formula = "=SUM(D5:D" & (i.ToString()) & ")"
                .Cells(i + 1, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 5).Formula = "=SUM(E5:E" & (i.ToString()) & ")"
                .Cells(i + 1, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' The totals of the two computed tax columns are rounded to 2 places, because
                ' their per-row values come straight from a division and may carry long fractions.
                .Cells(i + 1, 6).Formula = "=round(SUM(F5:F" & (i.ToString()) & "),2)"
                .Cells(i + 1, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 7).Formula = "=SUM(G5:G" & (i.ToString()) & ")"
                .Cells(i + 1, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 8).Formula = "=round(SUM(H5:H" & (i.ToString()) & "),2)"
                .Cells(i + 1, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 9).Formula = "=SUM(I5:I" & (i.ToString()) & ")"
                .Cells(i + 1, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(i + 1, 10).Formula = "=SUM(J5:J" & (i.ToString()) & ")"
                .Cells(i + 1, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 11).Formula = "=SUM(K5:K" & (i.ToString()) & ")"
                .Cells(i + 1, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 12).Formula = "=SUM(L5:L" & (i.ToString()) & ")"
                .Cells(i + 1, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 13).Formula = "=SUM(M5:M" & (i.ToString()) & ")"
                .Cells(i + 1, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(i + 1, 14).Formula = "=SUM(N5:N" & (i.ToString()) & ")"
                .Cells(i + 1, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Only the totals row is enlarged and bolded, so it stands apart from the bill
                ' rows above.
                .Range("A" + ((i + 1).ToString()) + ":N" + ((i + 1).ToString()) + "").Font.Size = 10
                .Range("A" + ((i + 1).ToString()) + ":N" + ((i + 1).ToString()) + "").Font.Bold = True
            End With
            Cursor = Cursors.Default
            Dim filename As String = ""

            ' The dialog result is not read; a cancelled dialog leaves FileName empty, which sends
            ' flow to the Else branch.
            Dim OPFD As New SaveFileDialog
            OPFD.ShowDialog()
            Dim fileWrite As Boolean = True

            If OPFD.FileName <> "" Then
                ' "Excel.XLS" is appended to the chosen path, so choosing "C:\Reports\Sales" saves
                ' "C:\Reports\SalesExcel.XLS".
                filename = OPFD.FileName & Trim("Excel") + ".XLS"
                Try
                    ' The sheet is saved before Quit and the objects go to releaseObject;
                    ' Process.Start then opens the saved file with the program linked to its
                    ' extension.
                    xlWorkSheet.SaveAs(filename)
                    excelApp.Quit()
                    releaseObject(excelApp)
                    releaseObject(xlWorkSheet)
                    Process.Start(filename) 'Opens the Excel file
                Catch
                End Try
            Else
                releaseObject(excelApp)
                releaseObject(xlWorkSheet)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Cursor = Cursors.Default
        Finally
            Cursor = Cursors.Default
        End Try
    End Function

#End Region

End Class
End Namespace
