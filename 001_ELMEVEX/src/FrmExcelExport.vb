' Builds a B2B sales export on an Excel worksheet that the caller passes in, using data fetched
' through a web service. Exportb2b turns the company tag and the two date pickers into a SQL
' condition fragment and sends it as the single "@Strcond" parameter to the "ExportToB2B"
' procedure. The reply's XML is turned back into a DataSet by GetDataSet. Table 0 feeds the
' summary cells in row 3 and table 1 feeds one invoice row each from row 5. With no tables at all,
' the sheet gets the same headings with zero summaries and no invoice rows.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Xml

Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the B2B export onto ws: summary labels in row 2, summary values in row 3, column
    ''' headings in row 4, one row per invoice from row 5, and the sum of taxable values in L3. Any
    ''' exception ends the export with its message, leaving whatever cells were already written.
    ''' </summary>
    Private Sub Exportb2b(ByRef ws As Excel.Worksheet)
        ' Running sum of each invoice's taxable value after rounding to two decimals; it stays 0
        ' when table 1 is missing or empty, so L3 then shows 0.00.
        Dim TotTaxableValue As Double = 0
        Try
            ' Starts empty and only grows by fragments that each begin with " and ", so the
            ' company and date fragments can be appended in this order without checking what came
            ' before.
            Dim strCondition As String = ""
            Dim strValue As String
            Dim doc As New XmlDocument()
            Dim WovenSer As New ELMEVEX.WovenServ.WovenService
            Dim paramList() As WovenServ.SqlParameter
            Dim Ds As New DataSet
            Dim param As New WovenServ.SqlParameter
            ' Val gives 0 for an empty or non-numeric tag, which skips the company filter; a tag
            ' of "12" appends " and  Sbh.Company_Id=12".
            If Val(TextBoxCompany.Tag) <> 0 Then strCondition = strCondition & " and  Sbh.Company_Id=" & Val(TextBoxCompany.Tag).ToString
            ' SQL Server style 112 renders the bill date as eight-digit yyyymmdd text, so this is
            ' a string comparison; BETWEEN includes both end dates.
            strCondition = strCondition & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

            ' The whole condition travels as one string parameter; the procedure receives the
            ' fragment as text rather than as separate typed values.
            param.ParameterName = "@Strcond"
            param.DbType = WovenServ.DbType.String
            param.Value = strCondition
            paramList = New WovenServ.SqlParameter() {param}
            ' The service result is serialised to XML with OuterXml and parsed again on the next
            ' line, so the DataSet here is built from that text.
            strValue = WovenSer.FillDatasetFromProcedure("ExportToB2B", paramList).OuterXml
            Ds = GetDataSet(strValue, "")
            ' Zero tables means nothing came back to read, so this branch writes fixed zero
            ' summaries and skips both the invoice loop and the L2/L3 total.
            If Ds.Tables.Count = 0 Then
                ' Every column from A to M starts at width 28; the per-column lines below then
                ' narrow C to 18 and F and G to 15.
                ws.Columns("A:M").ColumnWidth = 28
                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .Columns(1).ColumnWidth = 28
                    .Columns(2).ColumnWidth = 28
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 28
                    .Columns(5).ColumnWidth = 28
                    .Columns(6).ColumnWidth = 15
                    .Columns(7).ColumnWidth = 15
                    .Columns(8).ColumnWidth = 28
                    .Columns(9).ColumnWidth = 28
                    .Columns(10).ColumnWidth = 28
                    .Columns(11).ColumnWidth = 28
                    .Columns(12).ColumnWidth = 28
                    .Columns(13).ColumnWidth = 28
                    ' A1 holds the report title; only that one cell gets the title colours.
                    .Cells(1, 1) = "Summary For B2B,SEZ,DE(4A,4B,6B,6C)"
                    ' BorderAround with LineStyle left out, a thin weight, ColorIndex 48 and an
                    ' explicit RGB colour; RGB(156, 156, 156) is 156 + 156*256 + 156*65536 =
                    ' 10263708, a mid grey.
                    .Cells(1, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:A1").Font.Bold = True
                    .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)

                    ' The label band colours all thirteen columns of row 2, even though labels are
                    ' written only in some of them.
                    .Range("A2:M2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A2:M2").Font.Color = ColorTranslator.ToOle(Color.White)
                    .Range("A2:M2").Font.Size = 10
                    .Range("A2:M2").Font.Bold = True
                    .Range("A2:M2").Font.Name = "Times New Roman"


                    ' Row 3 carries the summary values under the row-2 labels, so it is plain
                    ' 11-point text.
                    .Range("A3:M3").Font.Size = 11
                    .Range("A3:M3").Font.Bold = False
                    .Range("A3:M3").Font.Name = "Times New Roman"

                    ' Row 4 is the column-heading row; its salmon fill sets it apart from the
                    ' steel-blue summary rows above.
                    .Range("A4:M4").Font.Size = 10
                    .Range("A4:M4").Font.Bold = True
                    .Range("A4:M4").Font.Name = "Times New Roman"
                    .Range("A4:M4").Font.Color = ColorTranslator.ToOle(Color.Black)
                    .Range("A4:M4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)


                    ' Summary labels sit in columns A, C, E and M, each directly above its value
                    ' in row 3.
                    .Cells(2, 1) = "No.of Recipients"
                    .Cells(2, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' There is no table 0 here, so the counts are written as zero, as text.
                    .Cells(3, 1).Value = "0"
                    .Cells(3, 1).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(2, 3) = "No. of Invoices"
                    .Cells(2, 3).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 3).Value = "0"
                    .Cells(3, 3).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(2, 5) = "Total Invoice Value"
                    .Cells(2, 5).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Format(0, "#0.00") produces the text "0.00", so the money totals match the
                    ' two-decimal form of the data branch.
                    .Cells(3, 5).Value = Format(0, "#0.00")
                    .Cells(3, 5).HorizontalAlignment = XlHAlign.xlHAlignRight
                    .Cells(2, 13) = "Total Cess"
                    .Cells(2, 13).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 13).Value = Format(0, "#0.00")
                    .Cells(3, 13).HorizontalAlignment = XlHAlign.xlHAlignRight

                    ' These thirteen headings fix the column order the invoice rows below must
                    ' follow: GSTIN in A through cess in M.
                    .Cells(4, 1) = "GSTIN/UIN of Recipient"
                    .Cells(4, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2) = "Receiver Name"
                    .Cells(4, 2).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(4, 3) = "Invoice Number"
                    .Cells(4, 3).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 3).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(4, 4) = "Invoice date"
                    .Cells(4, 4).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "Invoice Value"
                    .Cells(4, 5).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "Place Of Supply"
                    .Cells(4, 6).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 7) = "Reverse Charge"
                    .Cells(4, 7).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 8) = "Applicable % of Tax Rate"
                    .Cells(4, 8).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 9) = "Invoice Type"
                    .Cells(4, 9).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 10) = "E-Commerce GSTIN"
                    .Cells(4, 10).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 11) = "Rate"
                    .Cells(4, 11).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 12) = "Taxable Value"
                    .Cells(4, 12).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 13) = "Cess Amount"
                    .Cells(4, 13).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                End With
            Else
                ' Data branch: the same layout as above, but with summaries from table 0 and
                ' invoice rows from table 1.
                ws.Columns("A:M").ColumnWidth = 28

                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .Columns(1).ColumnWidth = 28
                    .Columns(2).ColumnWidth = 28
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 28
                    .Columns(5).ColumnWidth = 28
                    .Columns(6).ColumnWidth = 15
                    .Columns(7).ColumnWidth = 15
                    .Columns(8).ColumnWidth = 28
                    .Columns(9).ColumnWidth = 28
                    .Columns(10).ColumnWidth = 28
                    .Columns(11).ColumnWidth = 28
                    .Columns(12).ColumnWidth = 28
                    .Columns(13).ColumnWidth = 28
                    .Cells(1, 1) = "Summary For B2B,SEZ,DE(4A,4B,6B,6C)"
                    .Cells(1, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)

                    .Range("A2:M2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A2:M2").Font.Color = ColorTranslator.ToOle(Color.White)
                    .Range("A2:M2").Font.Size = 10
                    .Range("A2:M2").Font.Bold = True
                    .Range("A2:M2").Font.Name = "Times New Roman"


                    .Range("A3:M3").Font.Size = 11
                    .Range("A3:M3").Font.Bold = False
                    .Range("A3:M3").Font.Name = "Times New Roman"

                    .Range("A4:M4").Font.Size = 10
                    .Range("A4:M4").Font.Bold = True
                    .Range("A4:M4").Font.Name = "Times New Roman"
                    .Range("A4:M4").Font.Color = ColorTranslator.ToOle(Color.Black)
                    .Range("A4:M4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)


                    .Cells(2, 1) = "No.of Recipients"
                    .Cells(2, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Reads row 0 of table 0, so that table must have at least one row; an empty
                    ' table or a null column throws, and the catch below reports it, leaving the
                    ' cells already written.
                    .Cells(3, 1).Value = Trim(Ds.Tables(0).Rows(0).Item("TotalRecipients"))
                    .Cells(3, 1).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(2, 3) = "No. of Invoices"
                    .Cells(2, 3).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 3).Value = Trim(Ds.Tables(0).Rows(0).Item("Totalinvoice"))
                    .Cells(3, 3).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(2, 5) = "Total Invoice Value "
                    .Cells(2, 5).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Val turns the stored total into a Double and Format fixes two decimals, e.g.
                    ' "1234.5" becomes "1234.50".
                    .Cells(3, 5).Value = Format(Val(Ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                    .Cells(3, 5).HorizontalAlignment = XlHAlign.xlHAlignRight
                    .Cells(2, 13) = "Total Cess"
                    .Cells(2, 13).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 13).Value = Format(Val(Ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                    .Cells(3, 13).HorizontalAlignment = XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "GSTIN/UIN of Recipient"
                    .Cells(4, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 2) = "Receiver Name"
                    .Cells(4, 2).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(4, 3) = "Invoice Number"
                    .Cells(4, 3).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 3).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    .Cells(4, 4) = "Invoice date"
                    .Cells(4, 4).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "Invoice Value"
                    .Cells(4, 5).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "Place Of Supply"
                    .Cells(4, 6).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 7) = "Reverse Charge"
                    .Cells(4, 7).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 8) = "Applicable % of Tax Rate"
                    .Cells(4, 8).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 9) = "Invoice Type"
                    .Cells(4, 9).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 10) = "E-Commerce GSTIN"
                    .Cells(4, 10).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 11) = "Rate"
                    .Cells(4, 11).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 12) = "Taxable Value"
                    .Cells(4, 12).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 13) = "Cess Amount"
                    .Cells(4, 13).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Starts on the heading row and is incremented before each write, so the first
                    ' invoice lands on row 5.
                    Dim rowind As Integer = 4
                    ' With only a summary table, no invoice rows are written and L3 still receives
                    ' 0.
                    If Ds.Tables.Count > 1 Then
                        For Each Dr As DataRow In Ds.Tables(1).Rows
                            rowind = rowind + 1
                            ' Lets the form repaint and handle queued messages between rows, since
                            ' each cell write is a separate call into Excel; any handler that runs
                            ' here does so mid-export.
                            System.Windows.Forms.Application.DoEvents()
                            .Cells(rowind, 1).Value = Dr("GSTNo")
                            .Cells(rowind, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 1).HorizontalAlignment = XlHAlign.xlHAlignLeft
                            .Cells(rowind, 2).Value = Dr("Receiver_Name")
                            .Cells(rowind, 2).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 2).HorizontalAlignment = XlHAlign.xlHAlignLeft
                            ' The invoice number goes into a cell formatted as text, so it is kept
                            ' as stored (leading zeros too) rather than as a number.
                            .Cells(rowind, 3).NumberFormat = "@"
                            .Cells(rowind, 3).Value = Dr("Invoice_No").ToString
                            .Cells(rowind, 3).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 3).HorizontalAlignment = XlHAlign.xlHAlignCenter

                            ' The date arrives as trimmed text; the dd-mmm-yy format changes the
                            ' display only when Excel has read that text as a date.
                            .Cells(rowind, 4).Value = Trim(Dr("Sales_Bill_Date"))
                            .Cells(rowind, 4).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 4).HorizontalAlignment = XlHAlign.xlHAlignLeft
                            .Cells(rowind, 4).NumberFormat = "dd-mmm-yy"
                            ' The two-decimal string is written and the 0.00 number format keeps
                            ' two decimals on display once Excel reads it as a number.
                            .Cells(rowind, 5).Value = Format(Val(Dr("Net_Amount")), "#0.00")
                            .Cells(rowind, 5).NumberFormat = "0.00"
                            .Cells(rowind, 5).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 5).HorizontalAlignment = XlHAlign.xlHAlignRight


                            .Cells(rowind, 6).Value = Trim(Dr("PlaceofSupply"))
                            .Cells(rowind, 6).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(rowind, 7).Value = Dr("ReverseCharge")
                            .Cells(rowind, 7).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' Column H is left blank for every invoice but still bordered, so the
                            ' grid stays unbroken.
                            .Cells(rowind, 8).Value = ""
                            .Cells(rowind, 8).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 9).Value = Dr("Invoice_Type")
                            .Cells(rowind, 9).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' Here the text format is set after the value is written, so it shapes
                            ' the display and later edits, not how this value was first read.
                            .Cells(rowind, 10).Value = Dr("E_Commerce_GSTIN")
                            .Cells(rowind, 10).NumberFormat = "@"
                            ' Rate comes from the GSTPer column and is shown with two decimals in
                            ' the same way as the amounts.
                            .Cells(rowind, 11).Value = Format(Val(Dr("GSTPer")), "#0.00")
                            .Cells(rowind, 11).NumberFormat = "0.00"
                            .Cells(rowind, 11).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 11).HorizontalAlignment = XlHAlign.xlHAlignRight
                            .Cells(rowind, 12).Value = Format(Val(Dr("TaxableValue")), "#0.00")
                            .Cells(rowind, 12).NumberFormat = "0.00"
                            .Cells(rowind, 12).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 12).HorizontalAlignment = XlHAlign.xlHAlignRight
                            ' The two-decimal string is converted back to Double before adding, so
                            ' the total matches the displayed cells: two rows of 1.114 give 1.11 +
                            ' 1.11 = 2.22 rather than 2.23 from the raw 2.228.
                            TotTaxableValue = TotTaxableValue + Format(Val(Dr("TaxableValue")), "#0.00")
                            ' The cess column is filled from the ExciseAmt field of the row.
                            .Cells(rowind, 13).Value = Format(Val(Dr("ExciseAmt")), "#0.00")
                            .Cells(rowind, 13).NumberFormat = "0.00"
                            .Cells(rowind, 13).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(rowind, 13).HorizontalAlignment = XlHAlign.xlHAlignRight

                        Next

                    End If
                    ' The taxable total is written only after the loop, because TotTaxableValue is
                    ' complete only once every row has been added.
                    .Cells(2, 12) = "Total Taxable Value"
                    .Cells(2, 12).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 12).HorizontalAlignment = XlHAlign.xlHAlignRight
                    .Cells(3, 12).NumberFormat = "0.00"
                    ' Unlike the other summary cells, this one gets a Double rather than formatted
                    ' text, so the 0.00 number format set just above controls its display.
                    .Cells(3, 12).Value = TotTaxableValue


                End With

            End If
        Catch ex As Exception
            ' The exception is not rethrown: the method returns normally after the message box,
            ' with the sheet holding whatever was written before the failure.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
End Namespace
