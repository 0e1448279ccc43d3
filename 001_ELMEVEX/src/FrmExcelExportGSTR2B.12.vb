' Exports an HSN-wise summary to an Excel worksheet for the date range and company chosen on the
' form. ExporttoHSN builds two SQL filter fragments, one on the sales bill date and one on the
' return date. It passes them to the ExportToHsn procedure through the WovenService web service
' and rebuilds the returned XML as a DataSet with GetDataSet. The first result table supplies one
' header figure and the second supplies one detail line per row. The sheet gets a title in row 1,
' summary headings and totals in rows 2 and 3, detail headings in row 4 and detail rows from row
' 5, with totals gathered while the detail rows are written and stored only after the loop.
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns without any message when the service gives back no data set, fewer than two tables
    ''' or an empty table. Any exception raised along the way, including from the service or Excel
    ''' calls, is shown in a message box and not passed on.
    ''' </summary>
    Private Sub ExporttoHSN()
        Dim StrProcedureParam, StrSupplierInvoice As String
        Dim StrXml As String
        Dim SuppInvoiceDoc As New Xml.XmlDocument
        Dim wsPB As New ELMEVEX.WovenServ.WovenService
        Dim ProcParam(1) As ELMEVEX.WovenServ.SqlParameter
        Dim ds As New DataSet
        Try
            StrProcedureParam = ""
            StrSupplierInvoice = ""
            ' Running totals for the summary row; each is increased by a value already rounded to
            ' two decimals, so the totals are sums of the rounded figures shown in the detail
            ' cells.
            Dim varTotQty, varBasicValue, Totvalue, Totgstvalue, Totigst, Totcgst, Totsgst, Totexcise As Double
            varTotQty = 0 : varBasicValue = 0 : Totvalue = 0 : Totgstvalue = 0 : Totigst = 0 : Totcgst = 0 : Totsgst = 0 : Totexcise = 0
            Dim Paramindb1, paramindb2 As New ELMEVEX.WovenServ.SqlParameter
            ' Each fragment begins with " and " and is sent as one text value. Style 112 in
            ' CONVERT renders the date column as yyyymmdd text, so the between test compares text
            ' with what DtToYMD returns for the two pickers.
            StrProcedureParam = StrProcedureParam & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            ' A Tag of 0, or one that Val cannot read as a number, leaves the company filter off,
            ' so every company is included.
            If Val(TextBoxCompany.Tag) <> 0 Then
                StrProcedureParam = StrProcedureParam & " and  Sbh.Company_Id=" & Val(TextBoxCompany.Tag)
            End If
            ' Applies the same date and company limits to Return_date instead of Sales_Bill_Date,
            ' for the second condition.
            StrSupplierInvoice = StrSupplierInvoice & " and  convert(varchar(10),sbh.Return_date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            If Val(TextBoxCompany.Tag) <> 0 Then
                StrSupplierInvoice = StrSupplierInvoice & " and  Sbh.Company_Id=" & Val(TextBoxCompany.Tag)
            End If
            ' ProcParam was declared with upper bound 1, so it has exactly two slots, filled below
            ' in order with @Strcond1 and @Strcond2.
            Paramindb1.ParameterName = "@Strcond1"
            Paramindb1.DbType = ELMEVEX.WovenServ.DbType.String
            Paramindb1.Value = StrProcedureParam
            paramindb2.ParameterName = "@Strcond2"
            paramindb2.DbType = ELMEVEX.WovenServ.DbType.String
            paramindb2.Value = StrSupplierInvoice
            ProcParam(0) = Paramindb1
            ProcParam(1) = paramindb2
            ' The service returns an XML node; its OuterXml is handed to GetDataSet with an empty
            ' second argument to rebuild the tables.
            StrXml = wsPB.FillDatasetFromProcedure("ExportToHsn", ProcParam).OuterXml
            ds = GetDataSet(StrXml, "")
            ' Each guard exits before any cell is touched, so a range with no data leaves the
            ' sheet as it was.
            If ds Is Nothing Then Exit Sub
            If ds.Tables.Count < 2 Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub
            If ds.Tables(1).Rows.Count = 0 Then Exit Sub

            ' The guard above already ensures at least two tables, so this block runs only when
            ' exactly two tables came back; with three or more, nothing is written.
            If ds.Tables.Count <= 2 Then
                ws.Columns("A:N").ColumnWidth = 28
                Dim wsHsn As excel.Worksheet

                Dim i As Integer
                'Summary Sheet
                wsHsn = ws
                With wsHsn
                    .Columns(1).ColumnWidth = 15
                    .Columns(2).ColumnWidth = 20
                    .Columns(3).ColumnWidth = 20
                    .Columns(4).ColumnWidth = 24
                    .Columns(5).ColumnWidth = 24
                    .Columns(6).ColumnWidth = 20
                    .Columns(7).ColumnWidth = 24
                    .Columns(8).ColumnWidth = 24
                End With
                With wsHsn
                    ' UsedRange covers only cells already in use when this line runs, so the font
                    ' and white fill do not reach cells written later; rows 2 to 4 get their fonts
                    ' from the explicit ranges below.
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)
                    ' Rows 2 and 4 are header bands with SteelBlue and LightSalmon fills, and row
                    ' 3 holds the summary values; row formatting spans A to K, matching the 11
                    ' columns written.
                    .Cells(1, 1) = "Summary For HSN(12)"
                    .Cells(1, 1).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:A1").Font.Bold = True
                    .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.White)
                    .Range("A2:K2").Font.Size = 10
                    .Range("A2:K2").Font.Bold = True
                    .Range("A2:K2").Font.Name = "Times New Roman"
                    .Range("A2:K2").Font.Bold = True
                    .Range("A2:K2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .Range("A2:K2").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.White)

                    .Range("A3:K3").Font.Size = 11
                    .Range("A3:K3").Font.Bold = False
                    .Range("A3:K3").Font.Name = "Times New Roman"
                    .Range("A4:K4").Font.Size = 10
                    .Range("A4:K4").Font.Bold = True
                    .Range("A4:K4").Font.Name = "Times New Roman"
                    .Range("A4:K4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.LightSalmon)
                    .Range("A4:K4").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.Black)
                End With
                wsHsn.Cells(2, 1) = "No. of HSN"
                wsHsn.Cells(2, 1).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Only the first row of the first table is read; its Category_Id, passed through
                ' Val, goes under the "No. of HSN" heading.
                wsHsn.Cells(3, 1).Value = Val(ds.Tables(0).Rows(0).Item("Category_Id"))
                wsHsn.Cells(3, 1).HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
                ' Summary headings sit above the detail columns they total: column 5 total value,
                ' 7 taxable value, and 8 to 11 the three taxes and cess. Columns 2, 3, 4 and 6
                ' have no summary heading.
                wsHsn.Cells(2, 5) = "Total Value"
                wsHsn.Cells(2, 5).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(3, 5).NumberFormat = "0.00"
                wsHsn.Cells(3, 5).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                wsHsn.Cells(2, 7) = "Total Taxable Value"
                wsHsn.Cells(2, 7).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(2, 8) = "Total Integrated Tax"
                wsHsn.Cells(2, 8).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(2, 9) = "Total Central Tax"
                wsHsn.Cells(2, 9).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(2, 10) = "Total State/UT Tax"
                wsHsn.Cells(2, 10).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(2, 11) = "Total Cess"
                wsHsn.Cells(2, 11).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                wsHsn.Cells(3, 11).NumberFormat = "0.00"
                wsHsn.Cells(3, 11).HorizontalAlignment = excel.XlHAlign.xlHAlignRight

                'HSN Sheet
                wsHsn.Cells(4, 1) = "HSN"
                wsHsn.Cells(4, 1).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 2) = "Description"
                wsHsn.Cells(4, 2).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 3) = "UQC"
                wsHsn.Cells(4, 3).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 4) = "Total Quantity"
                wsHsn.Cells(4, 4).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 5) = "Total Value"
                wsHsn.Cells(4, 5).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 6) = "Rate"
                wsHsn.Cells(4, 6).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 7) = "Taxable Value"
                wsHsn.Cells(4, 7).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 8) = "Integrated Tax Amount"
                wsHsn.Cells(4, 8).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 9) = "Central Tax Amount"
                wsHsn.Cells(4, 9).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 10) = "State/UT Tax Amount"
                wsHsn.Cells(4, 10).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(4, 11) = "Cess Amount"
                wsHsn.Cells(4, 11).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' i holds the last row written and is incremented before each write, so the first
                ' detail row lands in row 5, under the headings in row 4.
                i = 4
                Dim Row As DataRow
                Dim Totlvalue As Double
                For Each Row In ds.Tables(1).Rows
                    i = i + 1
                    ' DoEvents lets the form repaint and handle input between rows, since each
                    ' value, border and alignment is a separate call into Excel.
                    Application.DoEvents()
                    wsHsn.Cells(i, 1).Value = Row("PHSNCode")
                    wsHsn.Cells(i, 1).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 1).HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
                    wsHsn.Cells(i, 2).Value = Row("Description")
                    wsHsn.Cells(i, 2).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 3).Value = Row("UQC")
                    wsHsn.Cells(i, 3).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 3).HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
                    ' Numbers are written as the text that Format produces with two decimals; the
                    ' "0.00" NumberFormat controls how Excel displays the cell.
                    wsHsn.Cells(i, 4).Value = Format(Val(Row("Qty")), "#0.00")
                    wsHsn.Cells(i, 4).NumberFormat = "0.00"
                    wsHsn.Cells(i, 4).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The row total is taxable value plus IGST, CGST, SGST and ExciseAmt, rounded
                    ' by Format and converted back to Double. For example, 1000 taxable, 90 CGST,
                    ' 90 SGST and zero for the rest gives 1180.00.
                    Totlvalue = Format(Val(Row("TaxableValue")) + Val(Row("IGST")) + Val(Row("CGST")) + Val(Row("SGST")) + Val(Row("ExciseAmt")), "#0.00")
                    wsHsn.Cells(i, 5).Value = Totlvalue
                    wsHsn.Cells(i, 5).NumberFormat = "0.00"
                    wsHsn.Cells(i, 5).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 5).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    ' The running total is rounded to two decimals again after every row, so it
                    ' stays equal to the sum of the column 5 values as displayed.
                    Totvalue = Format(Val(Totvalue + Totlvalue), "#0.00")
                    wsHsn.Cells(i, 6).Value = Format(Val(Row("GSTPer")), "#0.00")
                    wsHsn.Cells(i, 6).NumberFormat = "0.00"
                    wsHsn.Cells(i, 6).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 6).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    wsHsn.Cells(i, 7).Value = Format(Val(Row("TaxableValue")), "#0.00")
                    wsHsn.Cells(i, 7).NumberFormat = "0.00"
                    wsHsn.Cells(i, 7).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 7).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    ' Adding a Double to the string from Format converts the string back to a
                    ' number, so this is numeric addition rather than concatenation; for example,
                    ' 0 + "1000.00" gives 1000.
                    Totgstvalue = Totgstvalue + Format(Val(Row("TaxableValue")), "#0.00")
                    wsHsn.Cells(i, 8).Value = Format(Val(Row("IGST")), "#0.00")
                    wsHsn.Cells(i, 8).NumberFormat = "0.00"
                    wsHsn.Cells(i, 8).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 8).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    Totigst = Totigst + Format(Val(Row("IGST")), "#0.00")
                    wsHsn.Cells(i, 9).Value = Format(Val(Row("CGST")), "#0.00")
                    wsHsn.Cells(i, 9).NumberFormat = "0.00"
                    wsHsn.Cells(i, 9).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 9).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    Totcgst = Totcgst + Format(Val(Row("CGST")), "#0.00")
                    ' SGST and ExciseAmt are written as the field values themselves rather than
                    ' through Val and Format, while their totals use the Val-rounded figures.
                    wsHsn.Cells(i, 10).Value = Row("SGST")
                    wsHsn.Cells(i, 10).NumberFormat = "0.00"
                    wsHsn.Cells(i, 10).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 10).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    Totsgst = Totsgst + Format(Val(Row("SGST")), "#0.00")
                    wsHsn.Cells(i, 11).Value = Row("ExciseAmt")
                    wsHsn.Cells(i, 11).NumberFormat = "0.00"
                    wsHsn.Cells(i, 11).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    wsHsn.Cells(i, 11).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    Totexcise = Totexcise + Format(Val(Row("ExciseAmt")), "#0.00")
                Next
                'summary
                wsHsn.Cells(2, 5).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(3, 5).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                wsHsn.Cells(3, 5).NumberFormat = "0.00"
                wsHsn.Cells(3, 5).Value = Totvalue
                wsHsn.Cells(2, 7).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(3, 7).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                wsHsn.Cells(3, 7).NumberFormat = "0.00"
                wsHsn.Cells(3, 7).Value = Totgstvalue
                wsHsn.Cells(2, 8).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(3, 8).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                wsHsn.Cells(3, 8).NumberFormat = "0.00"
                wsHsn.Cells(3, 8).Value = Totigst
                wsHsn.Cells(2, 9).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(3, 9).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                wsHsn.Cells(3, 9).NumberFormat = "0.00"
                wsHsn.Cells(3, 9).Value = Totcgst
                wsHsn.Cells(2, 10).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(3, 10).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                wsHsn.Cells(3, 10).NumberFormat = "0.00"
                wsHsn.Cells(3, 10).Value = Totsgst
                wsHsn.Cells(2, 11).BorderAround(, excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                wsHsn.Cells(3, 11).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                wsHsn.Cells(3, 11).NumberFormat = "0.00"
                wsHsn.Cells(3, 11).Value = Totexcise
                ' Clears only this local reference; the sheet itself stays reachable through ws.
                wsHsn = Nothing
            End If
        Catch ex As Exception
            ' The message text is the only feedback, and any rows written before the error stay on
            ' the sheet.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
