' Fills an Excel worksheet with the CDNR(9B) summary and note-by-note rows for the company and
' return-date range chosen on the form. A SQL condition fragment is built from the form's controls
' and sent as @Strcond to the ExportToCDNR procedure through the WovenService client. The XML that
' comes back is turned into a DataSet by GetDataSet. In that DataSet, table 0 supplies the summary
' totals and table 1 the detail lines. The sheet layout is fixed: title in row 1, summary captions
' in row 2, summary values in row 3, column headings in row 4, and one note per row from row 5.
' When no table comes back, the same layout is written with zero totals and no detail rows. Any
' exception is reported in a message box and ends the export.
Namespace ELMEVEX
    Partial Public Class FrmExcelExport
        Inherits System.Windows.Forms.Form

#Region "<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<< Private Method & Function >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>"
        ''' <summary>
        ''' Writes into the worksheet the caller passes in and returns nothing, so the caller can
        ''' only see the outcome in the sheet itself. On failure the sheet stays partly written.
        ''' </summary>
        Private Sub Exportcdnr(ByRef ws As Excel.Worksheet)
            ' Running sum of the per-row taxable values. It is written to L3 after the loop, so it
            ' stays 0 when there are no detail rows.
            Dim TotalTaxableAmt As Double = 0
            Try
                Dim qry As String = ""
                Dim jsonRet As String
                Dim doc As Xml.XmlDocument = New Xml.XmlDocument
                Dim _WFC As New WovenServ.WovenService
                Dim _SqlParam() As WovenServ.SqlParameter
                Dim _DataSet As DataSet = New DataSet
                Dim _objectSqlParam As New WovenServ.SqlParameter
                ' The selected company id is read from the text box's Tag. Val returns 0 for an
                ' empty or non-numeric Tag, and in that case no company clause is added, so every
                ' company is included.
                If Val(TextBoxCompany.Tag) <> 0 Then
                    qry = qry + " and  CN.Company_Id=" + Val(TextBoxCompany.Tag).ToString
                End If
                ' Style 112 turns Return_date into an eight-digit year-month-day string, and the
                ' range test compares strings. That only orders correctly if DtToYMD returns the
                ' same eight-digit form, because equal-length year-month-day strings sort in date
                ' order. Both ends of the range are included.
                qry = qry + " and  convert(varchar(10),CN.Return_date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

                ' The whole condition text travels as one string parameter. Each clause is written
                ' with a leading " and", and the dates are embedded as quoted literals inside that
                ' text.
                _objectSqlParam.ParameterName = "@Strcond"
                _objectSqlParam.DbType = WovenServ.DbType.String
                _objectSqlParam.Value = qry
                _SqlParam = {_objectSqlParam}
                ' The service returns an XML node, and OuterXml gives its markup as text. Despite
                ' the variable name, the value is XML, not JSON.
                jsonRet = _WFC.FillDatasetFromProcedure("ExportToCDNR", _SqlParam).OuterXml

                ' The number of tables in the resulting DataSet decides the path below: none, one
                ' (summary only), or two (summary plus detail).
                _DataSet = GetDataSet(jsonRet, "")
                ' With no tables there is nothing to read the totals from, so the empty layout is
                ' written and the method returns. In this path, L2 and L3 ("Total Taxable Value")
                ' are never written.
                If _DataSet.Tables.Count = 0 Then
                    ' A default width is set for A:O, and columns 1 to 13 are then overridden one
                    ' by one, so only N and O keep the blanket width of 28.
                    ws.Columns("A:O").ColumnWidth = 28
                    With ws
                        ' UsedRange covers only cells that already hold content or formatting at
                        ' this point, so the cells written below get their fonts from the explicit
                        ' row ranges instead.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                        .Columns(1).ColumnWidth = 28
                        .Columns(2).ColumnWidth = 15
                        .Columns(3).ColumnWidth = 18
                        .Columns(4).ColumnWidth = 28
                        .Columns(5).ColumnWidth = 15
                        .Columns(6).ColumnWidth = 15
                        .Columns(7).ColumnWidth = 15
                        .Columns(8).ColumnWidth = 28
                        .Columns(9).ColumnWidth = 28
                        .Columns(10).ColumnWidth = 28
                        .Columns(11).ColumnWidth = 28
                        .Columns(12).ColumnWidth = 28
                        .Columns(13).ColumnWidth = 28

                        .Cells(1, 1) = "Summary For CDNR(9B)"
                        ' Every caption and data cell gets the same thin grey border by repeating
                        ' this call. Any cell added to the layout needs the same call to match.
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        ' Row 2 holds the summary captions and row 4 the column headings. Both
                        ' span A to M, the 13 columns written below.
                        .Range("A2:M2").Font.Size = 10
                        .Range("A2:M2").Font.Bold = True
                        .Range("A2:M2").Font.Name = "Times New Roman"
                        .Range("A2:M2").Font.Bold = True
                        .Range("A2:M2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A2:M2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        ' Row 3 holds the summary values and is set to plain 11-point text. Its
                        ' range stops at L, so M3 (the cess total) keeps whatever font the sheet
                        ' already had.
                        .Range("A3:L3").Font.Size = 11
                        .Range("A3:L3").Font.Bold = False
                        .Range("A3:L3").Font.Name = "Times New Roman"

                        .Range("A4:M4").Font.Size = 10
                        .Range("A4:M4").Font.Bold = True
                        .Range("A4:M4").Font.Name = "Times New Roman"
                        .Range("A4:M4").Font.Bold = True
                        .Range("A4:M4").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)
                        .Range("A4:M4").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

                        .Cells(2, 1) = "No. of Recipients"
                        .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' There is no table to read the summary totals from: with no notes they
                        ' are written as zero, in the forms the other branch uses.
                        .Cells(3, 1).Value = "0"
                        .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 3) = "No. of Notes"
                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 3).Value = "0"
                        .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 9) = "Total Note Value"
                        .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 9).Value = "0"
                        .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 13) = "Total Cess"
                        .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Cess is shown as two-decimal text ("0.00"), while the other totals are
                        ' plain "0", matching how the data path formats each total.
                        .Cells(3, 13).Value = Format(0, "#0.00")
                        .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(4, 1) = "GSTIN/UIN of Recipient"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 2) = "Receiver Name"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(4, 3) = "Note Number"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(4, 4) = "Note Date"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 5) = "Note Type"
                        .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 6) = "Place Of Supply"
                        .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 7) = "Reverse Charge"
                        .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 8) = "Note Supply Type"
                        .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 9) = "Note Value"
                        .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 10) = "Applicable % of Tax Rate"
                        .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 11) = "Rate"
                        .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 12) = "Taxable Value"
                        .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 13) = "Cess Amount"
                        .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    End With
                    Return
                End If
                ' This path sets widths slightly differently from the empty path: column 5 is 18
                ' instead of 15 and column 6 is 28 instead of 15.
                ws.Columns("A:O").ColumnWidth = 28
                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .Columns(1).ColumnWidth = 28
                    .Columns(2).ColumnWidth = 15
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 28
                    .Columns(5).ColumnWidth = 18
                    .Columns(6).ColumnWidth = 28
                    .Columns(7).ColumnWidth = 15
                    .Columns(8).ColumnWidth = 28
                    .Columns(9).ColumnWidth = 28
                    .Columns(10).ColumnWidth = 28
                    .Columns(11).ColumnWidth = 28
                    .Columns(12).ColumnWidth = 28
                    .Columns(13).ColumnWidth = 28

                    .Cells(1, 1) = "Summary For CDNR(9B)"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:A1").Font.Bold = True
                    .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                    .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                    .Range("A2:M2").Font.Size = 10
                    .Range("A2:M2").Font.Bold = True
                    .Range("A2:M2").Font.Name = "Times New Roman"
                    .Range("A2:M2").Font.Bold = True
                    .Range("A2:M2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                    .Range("A2:M2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                    .Range("A3:L3").Font.Size = 11
                    .Range("A3:L3").Font.Bold = False
                    .Range("A3:L3").Font.Name = "Times New Roman"

                    .Range("A4:M4").Font.Size = 10
                    .Range("A4:M4").Font.Bold = True
                    .Range("A4:M4").Font.Name = "Times New Roman"
                    .Range("A4:M4").Font.Bold = True
                    .Range("A4:M4").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)
                    .Range("A4:M4").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

                    .Cells(2, 1) = "No. of Recipients"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Summary totals come from the first row of table 0, which must have at least
                    ' one row and the columns TotalRecipients, TotalCdrinvoice, Totalinvoice and
                    ' CessAmount. Otherwise the lookup throws and the Catch reports it, with only
                    ' the headings written. Trim converts each value to text before it is written.
                    .Cells(3, 1).Value = Trim(_DataSet.Tables(0).Rows(0).Item("TotalRecipients"))
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 3) = "No. of Notes"
                    .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 3).Value = Trim(_DataSet.Tables(0).Rows(0).Item("TotalCdrinvoice"))
                    .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 9) = "Total Note Value"
                    .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 9).Value = Trim(_DataSet.Tables(0).Rows(0).Item("Totalinvoice"))
                    .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 13) = "Total Cess"
                    .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Val reads the cess as a number, and a non-numeric value gives 0. Format then
                    ' renders it with exactly two decimals, so 12.5 becomes "12.50".
                    .Cells(3, 13).Value = Format(Val((_DataSet.Tables(0).Rows(0).Item("CessAmount"))), "#0.00")
                    .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "GSTIN/UIN of Recipient"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 2) = "Receiver Name"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 3) = "Note Number"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(4, 4) = "Note Date"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "Note Type"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "Place Of Supply"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 7) = "Reverse Charge"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 8) = "Note Supply Type"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 9) = "Note Value"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 10) = "Applicable % of Tax Rate"
                    .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 11) = "Rate"
                    .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 12) = "Taxable Value"
                    .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 13) = "Cess Amount"
                    .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' k is the last row written. It starts at the heading row, so the first note
                    ' lands in row 5 and the n-th note in row 4 + n.
                    Dim k As Integer = 4
                    ' Detail rows are written only when exactly two tables came back. With one
                    ' table the summary and a taxable total of 0 are still written, but the sheet
                    ' has no note rows.
                    If _DataSet.Tables.Count = 2 Then
                        For Each dr1 As DataRow In _DataSet.Tables(1).Rows
                            k = k + 1
                            ' Each note row takes many separate Excel calls, so the message loop
                            ' is pumped once per row to keep the form repainting during a long
                            ' export.
                            Application.DoEvents()
                            .Cells(k, 1).Value = dr1("GSTNo")
                            .Cells(k, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(k, 2).Value = dr1("Customer_Name")
                            .Cells(k, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The note number goes into a cell formatted as text, so it is kept as
                            ' stored (leading zeros too) rather than as a number.
                            .Cells(k, 3).NumberFormat = "@"
                            ' The text format is set before the value is assigned; assigning first
                            ' would let Excel convert the note number to a number.
                            .Cells(k, 3).Value = dr1("Invoice_No").ToString
                            .Cells(k, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(k, 4).Value = dr1("Return_date")
                            .Cells(k, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The raw date value from the row is written and then shown as day,
                            ' short month name and two-digit year.
                            .Cells(k, 4).NumberFormat = "dd-MMM-yy"
                            .Cells(k, 5).Value = dr1("DType")
                            .Cells(k, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 6).Value = dr1("PlaceofSupply")
                            .Cells(k, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' Reverse Charge is written as the fixed value "N" for every row, not
                            ' read from the data.
                            .Cells(k, 7).Value = "N"
                            .Cells(k, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(k, 8).Value = dr1("Invoice_Type") 'Regular
                            .Cells(k, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            ' Val gives 0 for an empty or non-numeric amount, so such a note shows
                            ' 0.00. The cell format keeps two decimals on display as well.
                            .Cells(k, 9).Value = Format(Val((dr1("Net_Amount"))), "#0.00")
                            .Cells(k, 9).NumberFormat = "0.00"
                            .Cells(k, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' GSTPer goes into column 11 ("Rate"). Column 10 ("Applicable % of Tax
                            ' Rate") gets a heading but no value in any row.
                            .Cells(k, 11).Value = Format(Val((dr1("GSTPer"))), "#0.00")
                            .Cells(k, 11).NumberFormat = "0.00"
                            .Cells(k, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(k, 12).Value = Format(Val((dr1("TaxableValue"))), "#0.00")
                            .Cells(k, 12).NumberFormat = "0.00"
                            .Cells(k, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Each taxable value is rounded to two decimals as text and converted
                            ' back to Double before it is added, so the total is a sum of rounded
                            ' values. For example, 1.004 and 1.004 add as 1.00 + 1.00 = 2.00, not
                            ' 2.008 rounded to 2.01. This matches the per-row figures shown in
                            ' column L.
                            TotalTaxableAmt = TotalTaxableAmt + Format(Val((dr1("TaxableValue"))), "#0.00")

                            ' ExciseAmt from the row fills the "Cess Amount" column, with the same
                            ' Val-then-two-decimals treatment as the other amounts.
                            .Cells(k, 13).Value = Format(Val((dr1("ExciseAmt"))), "#0.00")
                            .Cells(k, 13).NumberFormat = "0.00"
                            .Cells(k, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(k, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        Next
                    End If

                    ' The taxable total is only known after the loop, so its caption and value are
                    ' written last. This happens only in the path where tables were returned.
                    .Cells(2, 12) = "Total Taxable Value"
                    .Cells(2, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(3, 12).NumberFormat = "0.00"
                    .Cells(3, 12).Value = TotalTaxableAmt
                End With
            Catch ex As Exception
                ' Any failure, whether the service call, a missing column or an Excel call, ends
                ' the export here. The user sees only the exception message, and the sheet keeps
                ' whatever was written before the error.
                MsgBox(ex.Message)
            End Try
        End Sub
#End Region
    End Class
End Namespace
