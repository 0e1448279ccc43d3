' Fills an Excel worksheet with the CDNUR (9B) sheet for the company and date range chosen on the
' form. ExportCDNUR builds a filter string from the company tag and the two date pickers. It
' passes that string as the only parameter of the ExportToCDNUR procedure through the web service
' and turns the returned XML into a DataSet. On the sheet, row 1 holds a title, rows 2 and 3 hold
' summary headings and values, row 4 holds column headings, and each note fills its own row from
' row 5 down. If no tables come back, the same layout is written with zero totals; any exception
' is shown in a message box.
Imports Microsoft.Office.Interop

Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes straight into the worksheet it is given and returns nothing. Table 0 supplies the
    ''' summary values and table 1, when present, the detail rows.
    ''' </summary>
    Private Sub ExportCDNUR(ByRef ws As Excel.Worksheet)
        Try
            ' Running total for the "Total Taxable Value" cell in row 3. It is only added to
            ' inside the detail loop, so it stays 0 when there is no table 1.
            Dim TotTaxableVal As Double = 0
            Dim Strcond As String = ""
            Dim StrXml As String
            Dim doc As New Xml.XmlDocument
            Dim Obj As New ELMEVEX.WovenServ.WovenService
            Dim Param(0) As ELMEVEX.WovenServ.SqlParameter
            Dim DSReports As New DataSet
            Dim PSCond As New ELMEVEX.WovenServ.SqlParameter
            ' A company tag of 0, or a tag that Val cannot read as a number, adds no company
            ' condition, so notes of every company in the date range are returned.
            If Val(TextBoxCompany.Tag) <> 0 Then
                Strcond = Strcond & " and  CN.Company_Id=" & TextBoxCompany.Tag.ToString
            End If
            ' Each piece of the filter starts with " and ", so the whole string reads as extra
            ' conditions that follow an existing clause. Style 112 cuts Return_date to its day as
            ' yyyymmdd text, so time of day is ignored and BETWEEN includes both end dates. The
            ' comparison is between strings, so it only orders correctly if DtToYMD gives the same
            ' eight-digit form.
            Strcond = Strcond & " and  convert(varchar(10),CN.Return_date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            With PSCond
                .ParameterName = "@Strcond"
                .DbType = ELMEVEX.WovenServ.DbType.String
                .Value = Strcond
            End With
            Param(0) = PSCond
            ' The whole filter travels as one string parameter named @Strcond. The service returns
            ' XML, which GetDataSet then parses back into a DataSet.
            StrXml = Obj.FillDatasetFromProcedure("ExportToCDNUR", Param).OuterXml
            DSReports = GetDataSet(StrXml, "")
            ' When no table is returned, this branch writes the full layout with zero totals and
            ' leaves the sheet. The "Total Taxable Value" heading in I2 and its total are written
            ' only on the data path below.
            If DSReports.Tables.Count = 0 Then
                With ws
                    ' All ten columns are first set to 28 wide. The per-column widths that follow
                    ' replace that value.
                    ws.Columns("A:J").COLUMNWIDTH = 28
                    With ws
                        .Select()
                        ' UsedRange covers only the cells already in use at this point. Cells
                        ' written later get their fonts from the row-range settings below.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = ColorTranslator.ToWin32(Drawing.Color.White)

                    End With
                    .Columns(1).columnWidth = 25
                    .Columns(2).columnWidth = 28
                    .columns(3).columnwidth = 18
                    .columns(4).columnwidth = 15
                    .columns(5).columnwidth = 28
                    .columns(6).columnwidth = 25
                    .columns(7).columnwidth = 28
                    .columns(8).columnwidth = 15
                    .columns(9).columnwidth = 28
                    .columns(10).columnwidth = 18

                    .Cells(1, 1) = "Summary For CDNUR(9B)"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .range("A1:A1").Font.bold = True
                    .range("A1:A1").interior.color = ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .range("A1:A1").font.color = ColorTranslator.ToOle(Drawing.Color.White)

                    .range("A2:J2").font.size = 10
                    .range("A2:J2").font.bold = True
                    .range("A2:J2").font.Name = "Times New Roman"
                    .range("A2:J2").font.bold = True
                    .range("A2:J2").interior.color = ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .range("A2:J2").font.color = ColorTranslator.ToOle(Drawing.Color.White)

                    .range("A3:J3").font.size = 11
                    .range("A3:J3").font.bold = False
                    .range("A3:J3").font.Name = "Times New Roman"

                    .range("A4:J4").font.size = 10
                    .range("A4:J4").font.bold = True
                    .range("A4:J4").font.Name = "Times New Roman"
                    .range("A4:J4").interior.color = ColorTranslator.ToOle(Drawing.Color.LightSalmon)
                    .range("A4:J4").font.color = ColorTranslator.ToOle(Drawing.Color.Black)

                    .Cells(2, 2) = "No. of Notes/Vouchers"
                    .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 2).VALUE = 0
                    .Cells(3, 2).HorizontalAlignment = Excel.Constants.xlCenter
                    .Cells(2, 6) = "Total Note Value"
                    .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Format returns a string such as "1234.50" for 1234.5. With no data the
                    ' totals are 0, which shows as "0.00".
                    .Cells(3, 6).VALUE = Format(0, "#0.00")
                    .Cells(3, 6).HorizontalAlignment = Excel.Constants.xlRight
                    .Cells(2, 10) = "Total Cess"
                    .Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 10).VALUE = Format(0, "#0.00")
                    .Cells(3, 10).HorizontalAlignment = Excel.Constants.xlRight

                    .Cells(4, 1) = "UR Type"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2) = "Note Number"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 3) = "Note Date"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 4) = "Note Type"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "Place Of Supply"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "Note Value"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 7) = "Applicable % of Tax Rate"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 8) = "Rate"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 9) = "Taxable Value"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 10) = "Cess Amount"
                    .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                End With
                ' Returning here skips the detail loop and the taxable-value total.
                Exit Sub
            End If
            With ws
                ' From here on, table 0 must exist and hold at least one row. If it is empty or a
                ' column is missing, reading Rows(0) throws, the catch shows the message, and the
                ' sheet is left part-formatted.
                ws.Columns("A:J").COLUMNWIDTH = 28
                With ws
                    .Select()
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = RGB(255, 255, 255)
                End With
                .Columns(1).columnWidth = 25
                .Columns(2).columnWidth = 28
                .columns(3).columnwidth = 18
                .columns(4).columnwidth = 15
                .columns(5).columnwidth = 28
                .columns(6).columnwidth = 25
                .columns(7).columnwidth = 28
                .columns(8).columnwidth = 15
                .columns(9).columnwidth = 28
                .columns(10).columnwidth = 18
                .Cells(1, 1) = "Summary For CDNUR(9B)"
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .range("A1:A1").Font.bold = True
                .range("A1:A1").interior.color = ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                .range("A1:A1").font.color = ColorTranslator.ToOle(Drawing.Color.White)
                .range("A2:J2").font.size = 10
                .range("A2:J2").font.bold = True
                .range("A2:J2").font.Name = "Times New Roman"
                .range("A2:J2").font.bold = True
                .range("A2:J2").interior.color = ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                .range("A2:J2").font.color = ColorTranslator.ToOle(Drawing.Color.White)

                .range("A3:J3").font.size = 11
                .range("A3:J3").font.bold = False
                .range("A3:J3").font.Name = "Times New Roman"

                .range("A4:J4").font.size = 10
                .range("A4:J4").font.bold = True
                .range("A4:J4").font.Name = "Times New Roman"
                .range("A4:J4").interior.color = ColorTranslator.ToOle(Drawing.Color.LightSalmon)
                .range("A4:J4").font.color = ColorTranslator.ToOle(Drawing.Color.Black)

                .Cells(2, 2) = "No. of Notes/Vouchers"
                .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Row 3 holds the summary values from the single row of table 0: the note count in
                ' B3, the total note value in F3 and the total cess in J3.
                .Cells(3, 2).VALUE = Trim(DSReports.Tables(0).Rows(0).Item("TotalCdrinvoice"))
                .Cells(3, 2).HorizontalAlignment = Excel.Constants.xlCenter
                .Cells(2, 6) = "Total Note Value"
                .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Val reads the leading numeric part of the value, and Format turns it into text
                ' with two decimals. For example, 1234.5 becomes "1234.50".
                .Cells(3, 6).VALUE = Format(Val(DSReports.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                .Cells(3, 6).HorizontalAlignment = Excel.Constants.xlRight
                .Cells(2, 10) = "Total Cess"
                .Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 10).VALUE = Format(Val(DSReports.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 10).HorizontalAlignment = Excel.Constants.xlRight

                .Cells(4, 1) = "UR Type"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Note Number"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Note Date"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "Note Type"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5) = "Place Of Supply"
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 6) = "Note Value"
                .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 7) = "Applicable % of Tax Rate"
                .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 8) = "Rate"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9) = "Taxable Value"
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 10) = "Cess Amount"
                .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Row 4 holds the headings, so the first note lands on row 5. With three notes,
                ' rows 5, 6 and 7 are filled.
                Dim iRowIndex As Integer = 4
                ' Detail rows are written only when exactly two tables come back. With just the
                ' summary table, rows below 4 stay empty and the taxable total is 0.
                If DSReports.Tables.Count = 2 Then
                    For Each DtRow As DataRow In DSReports.Tables(1).Rows
                        iRowIndex += 1
                        ' Lets the form handle pending window messages between rows, so a long
                        ' export does not freeze the window. Any user input is processed in the
                        ' middle of the export.
                        Application.DoEvents()
                        .Cells(iRowIndex, 1).Value = DtRow.Item("UrType")
                        .Cells(iRowIndex, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 1).HorizontalAlignment = Excel.Constants.xlLeft
                        ' The note number goes into a cell formatted as text, so it is kept
                        ' exactly as stored (leading zeros, quotes) rather than as a number.
                        .Cells(iRowIndex, 2).NumberFormat = "@"
                        .Cells(iRowIndex, 2).Value = DtRow.Item("Invoice_No").ToString()

                        .Cells(iRowIndex, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 2).HorizontalAlignment = Excel.Constants.xlLeft

                        ' Return_date is written as its stored value, and the dd-MMM-yy format set
                        ' afterwards controls how Excel shows it.
                        .Cells(iRowIndex, 3).Value = DtRow.Item("Return_date")
                        .Cells(iRowIndex, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 3).HorizontalAlignment = Excel.Constants.xlLeft
                        .Cells(iRowIndex, 3).NumberFormat = "dd-MMM-yy"

                        .Cells(iRowIndex, 4).Value = DtRow.Item("Dtype")
                        .Cells(iRowIndex, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 4).HorizontalAlignment = Excel.Constants.xlLeft
                        .Cells(iRowIndex, 5).Value = DtRow.Item("PlaceofSupply")
                        .Cells(iRowIndex, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Amount cells get two-decimal text from Format and are then given the
                        ' "0.00" number format. They are aligned right like the summary values.
                        .Cells(iRowIndex, 6).Value = Format(Val(DtRow.Item("Net_Amount")), "#0.00")
                        .Cells(iRowIndex, 6).NumberFormat = "0.00"
                        .Cells(iRowIndex, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 6).HorizontalAlignment = Excel.Constants.xlRight

                        ' GSTPer fills the Rate column. No value is written under "Applicable % of
                        ' Tax Rate" in column 7.
                        .Cells(iRowIndex, 8).Value = Format(Val(DtRow.Item("GSTPer")), "#0.00")
                        .Cells(iRowIndex, 8).NumberFormat = "0.00"
                        .Cells(iRowIndex, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 8).HorizontalAlignment = Excel.Constants.xlRight

                        .Cells(iRowIndex, 9).Value = Format(Val(DtRow.Item("TaxableValue")), "#0.00")
                        .Cells(iRowIndex, 9).NumberFormat = "0.00"
                        .Cells(iRowIndex, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 9).HorizontalAlignment = Excel.Constants.xlRight
                        ' The taxable value is rounded to two decimals through Format before it is
                        ' added. The resulting string is converted back to Double for the sum, so
                        ' 100.456 adds 100.46. The total is therefore a sum of rounded values.
                        TotTaxableVal = TotTaxableVal + Format(Val(DtRow.Item("TaxableValue")), "#0.00")

                        .Cells(iRowIndex, 10).Value = Format(Val(DtRow.Item("ExciseAmt")), "#0.00")
                        .Cells(iRowIndex, 10).NumberFormat = "0.00"
                        .Cells(iRowIndex, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(iRowIndex, 10).HorizontalAlignment = Excel.Constants.xlRight

                    Next
                End If
                ' The total is written after the loop because it depends on every detail row. It
                ' sits in I3 under the heading in I2, which is the column of the per-row taxable
                ' values.
                .Cells(2, 9) = "Total Taxable Value"
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 9).HorizontalAlignment = Excel.Constants.xlRight
                .Cells(3, 9).NumberFormat = "0.00"
                ' Unlike the other summary cells, this one gets the Double itself, and the "0.00"
                ' format controls how it is shown.
                .Cells(3, 9).Value = TotTaxableVal
            End With
        Catch ex As Exception
            ' Every failure in the method ends here: the service call, XML parsing, missing
            ' columns or Excel COM errors. The user sees only the message text, and whatever was
            ' already written stays on the sheet.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
End Namespace
