' Fills the worksheet held in ws with a B2B invoice sheet, using data from the WovenService
' procedure ExportToB2B. A filter string is built from the company tag and the two date pickers
' and sent to the service as one parameter. The XML reply is turned back into a DataSet by
' GetDataSet. If the reply holds no tables, the sheet gets only the titles, headers and zero
' totals. Otherwise table 0 fills the summary in rows 2 and 3, and table 1 fills one row per
' invoice from row 5. ws must already point at a worksheet, because every write goes through it.
Imports System.Data.OleDb

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

#Region "Exportb2b"
    ''' <summary>
    ''' Builds the B2B sheet in ws. Rows 1 to 3 hold the summary, row 4 the headers, and invoice
    ''' rows start at row 5. An exception from any step is caught and shown to the user, and the
    ''' sheet keeps whatever was written before it.
    ''' </summary>
    Private Sub Exportb2b()
        ' Running sum of each invoice's taxable value, rounded to two places. It is local, so it
        ' starts at 0 on every call. It is written to cell L3 only in the branch that has data.
        Dim TotalTaxableValue As Double = 0
        Try
            Dim strcond As String = ""
            Dim b2bStr As String
            Dim xmlDOC As New System.Xml.XmlDocument
            Dim objService As New WovenServ.WovenService
            Dim Ds As New DataSet
            Dim sparam As New WovenServ.SqlParameter
            ' Val returns 0 for a zero or non-numeric tag, so the company filter is added only
            ' when a real id is stored. With no id, every company's bills fall in the range.
            If Val(TextBoxCompany.Tag) <> 0 Then strcond = strcond & " and  Sbh.Company_Id=" & TextBoxCompany.Tag.ToString
            ' Style 112 renders the bill date as yyyymmdd text, so the between test compares
            ' strings. It is correct only if DtToYMD returns the same eight-digit form. The time
            ' part is dropped, so bills from any hour of the To date are included. Each piece
            ' starts with " and ", so the text can only follow an existing condition.
            strcond = strcond & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            sparam.ParameterName = "@Strcond"
            sparam.DbType = WovenServ.DbType.String
            sparam.Value = strcond
            ' The procedure receives the whole filter as its one parameter, so nothing else
            ' narrows the result.
            Dim sqlParam() As WovenServ.SqlParameter = {sparam}
            ' The service returns an XML node rather than a DataSet, so its OuterXml text is
            ' passed to GetDataSet to rebuild the tables.
            b2bStr = objService.FillDatasetFromProcedure("ExportToB2B", sqlParam).OuterXml
            Ds = GetDataSet(b2bStr, "")
            ' No tables means the procedure returned nothing. The sheet still gets the full
            ' layout, with literal zeros in the summary, so the workbook has a B2B page either
            ' way.
            If Ds.Tables.Count = 0 Then
                ' A:M are first set to 28, and the lines below then narrow column 3 to 18 and
                ' columns 6 and 7 to 15. Any other column stays at 28.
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

                    .Cells(1, 1) = "Summary For B2B,SEZ,DE(4A,4B,6B,6C)"
                    ' Every labelled cell gets the same thin grey frame through BorderAround. The
                    ' weight argument is passed by position, and the line style is left out.
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Range("A1:A1").Font.Bold = True
                    ' Excel's Interior.Color and Font.Color take a BGR integer, which
                    ' ColorTranslator.ToOle produces. That is why a System.Drawing color is never
                    ' passed directly.
                    .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.White)
                    .Range("A2:M2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .Range("A2:M2").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.White)
                    .Range("A2:M2").Font.Size = 10
                    .Range("A2:M2").Font.Bold = True
                    .Range("A2:M2").Font.Name = "Times New Roman"

                    .Range("A3:M3").Font.Size = 11
                    .Range("A3:M3").Font.Bold = False
                    .Range("A3:M3").Font.Name = "Times New Roman"

                    .Range("A4:M4").Font.Size = 10
                    .Range("A4:M4").Font.Bold = True
                    .Range("A4:M4").Font.Name = "Times New Roman"
                    .Range("A4:M4").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.Black)
                    .Range("A4:M4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.LightSalmon)

                    .Cells(2, 1) = "No.of Recipients"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    ' The zero counts are written as text, and the money cells as the string 0.00,
                    ' to match the layout of the branch that has data.
                    .Cells(3, 1).Value = "0"
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(2, 3) = "No. of Invoices"
                    .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(3, 3).Value = "0"
                    .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(2, 5) = "Total Invoice Value"
                    .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(3, 5).Value = Format(0, "#0.00")
                    .Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' The cess total goes in column 13, above the Cess Amount header. Columns
                    ' between E and M are left empty in rows 2 and 3.
                    .Cells(2, 13) = "Total Cess"
                    .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(3, 13).Value = Format(0, "#0.00")
                    .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "GSTIN/UIN of Recipient"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))

                    .Cells(4, 2) = "Receiver Name"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(4, 3) = "Invoice Number"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(4, 4) = "Invoice date"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 5) = "Invoice Value"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 6) = "Place Of Supply"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 7) = "Reverse Charge"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 8) = "Applicable % of Tax Rate"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 9) = "Invoice Type"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 10) = "E-Commerce GSTIN"
                    .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 11) = "Rate"
                    .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 12) = "Taxable Value"
                    .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 13) = "Cess Amount"
                    .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                End With
            Else

                ' This branch repeats the layout of the empty branch cell for cell. A change to
                ' titles, widths or header positions must be made in both branches, or the two
                ' outputs will differ.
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
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))

                    .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.White)
                    .Range("A2:M2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.SteelBlue)
                    .Range("A2:M2").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.White)
                    .Range("A2:M2").Font.Size = 10
                    .Range("A2:M2").Font.Bold = True
                    .Range("A2:M2").Font.Name = "Times New Roman"

                    .Range("A3:M3").Font.Size = 11
                    .Range("A3:M3").Font.Bold = False
                    .Range("A3:M3").Font.Name = "Times New Roman"

                    .Range("A4:M4").Font.Size = 10
                    .Range("A4:M4").Font.Bold = True
                    .Range("A4:M4").Font.Name = "Times New Roman"
                    .Range("A4:M4").Font.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.Black)
                    .Range("A4:M4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Drawing.Color.LightSalmon)

                    .Cells(2, 1) = "No.of Recipients"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    ' The summary is read from row 0 of table 0. If that table comes back with no
                    ' rows, Rows(0) throws, and the Catch below shows the message after the
                    ' headers have already been written.
                    .Cells(3, 1).Value = Trim(Ds.Tables(0).Rows(0)("TotalRecipients"))
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(2, 3) = "No. of Invoices"
                    .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(3, 3).Value = Trim(Ds.Tables(0).Rows(0)("Totalinvoice"))
                    .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(2, 5) = "Total Invoice Value "
                    .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    ' Val turns a missing or non-numeric total into 0, so the cell shows 0.00
                    ' instead of failing. For example, 1234.5 becomes 1234.50.
                    .Cells(3, 5).Value = Format(Val(Ds.Tables(0).Rows(0)("TotalValue")), "#0.00")
                    .Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(2, 13) = "Total Cess"
                    .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(3, 13).Value = Format(Val(Ds.Tables(0).Rows(0)("CessAmount")), "#0.00")
                    .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "GSTIN/UIN of Recipient"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))

                    .Cells(4, 2) = "Receiver Name"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(4, 3) = "Invoice Number"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(4, 4) = "Invoice date"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 5) = "Invoice Value"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 6) = "Place Of Supply"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 7) = "Reverse Charge"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 8) = "Applicable % of Tax Rate"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 9) = "Invoice Type"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 10) = "E-Commerce GSTIN"
                    .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 11) = "Rate"
                    .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 12) = "Taxable Value"
                    .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(4, 13) = "Cess Amount"
                    .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    ' row starts on the header row and is increased before each write. The first
                    ' invoice therefore lands on row 5.
                    Dim row As Integer = 4

                    ' Table 0 carries the one-row summary and table 1 the invoice rows. With no
                    ' invoice rows only the summary comes back, and there is no table 1.
                    If Ds.Tables.Count > 1 Then

                        ' Rows are written in the order table 1 returns them, and nothing here
                        ' sorts or groups them.
                        For Each dr As DataRow In Ds.Tables(1).Rows
                            row = row + 1
                            ' The message queue is pumped once per invoice, so the window keeps
                            ' repainting during a long export of many cells.
                            System.Windows.Forms.Application.DoEvents()
                            ' The GSTIN is written as returned, and Excel decides its type from
                            ' the value.
                            .Cells(row, 1).Value = dr("GSTNo")
                            .Cells(row, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(row, 2).Value = dr("Receiver_Name")
                            .Cells(row, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            ' Column 3 is given a text format before the value is written, so a
                            ' number-like Invoice_No such as 00123 keeps its leading zeros.
                            .Cells(row, 3).NumberFormat = "@"
                            .Cells(row, 3).Value = dr("Invoice_No").ToString
                            .Cells(row, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                            ' The date is trimmed to text and handed to Excel. The dd-mmm-yy
                            ' format, applied after the value, shows only if Excel reads that text
                            ' as a date. Otherwise the cell keeps the text as given.
                            .Cells(row, 4).Value = Trim(dr("Sales_Bill_Date"))
                            .Cells(row, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(row, 4).NumberFormat = "dd-mmm-yy"

                            ' Format rounds to two places before Excel sees the value, and the
                            ' 0.00 number format then keeps two decimals shown. For example,
                            ' 99.999 becomes 100.00.
                            .Cells(row, 5).Value = Format(Val(dr("Net_Amount")), "#0.00")
                            .Cells(row, 5).NumberFormat = "0.00"
                            .Cells(row, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(row, 6).Value = Trim(dr("PlaceofSupply"))
                            .Cells(row, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))

                            .Cells(row, 7).Value = dr("ReverseCharge")
                            .Cells(row, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            ' Column 8 is always left blank, but it is still framed so the grid
                            ' has no gap.
                            .Cells(row, 8).Value = ""
                            .Cells(row, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 9).Value = dr("Invoice_Type")
                            .Cells(row, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))


                            ' The value is written before the text format is applied, so a
                            ' number-like GSTIN has already been read by Excel as it was written.
                            .Cells(row, 10).Value = dr("E_Commerce_GSTIN")
                            .Cells(row, 10).NumberFormat = "@"

                            ' GSTPer fills the Rate column, rounded to two places the same way as
                            ' the amounts.
                            .Cells(row, 11).Value = Format(Val(dr("GSTPer")), "#0.00")
                            .Cells(row, 11).NumberFormat = "0.00"
                            .Cells(row, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(row, 12).Value = Format(Val(dr("TaxableValue")), "#0.00")
                            .Cells(row, 12).NumberFormat = "0.00"
                            .Cells(row, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' The rounded string from Format is converted back to Double and
                            ' added, so the total matches the sum of the cells shown. For example,
                            ' two rows of 10.004 add up to 20.00, where the raw sum would round to
                            ' 20.01.
                            TotalTaxableValue += Format(Val(dr("TaxableValue")), "#0.00")

                            ' The Cess Amount column is filled from ExciseAmt.
                            .Cells(row, 13).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                            .Cells(row, 13).NumberFormat = "0.00"
                            .Cells(row, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                            .Cells(row, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        Next
                    End If
                    ' The taxable total can only be written once the loop has finished. When there
                    ' is no table 1 it stays 0, and L3 shows 0.00.
                    .Cells(2, 12) = "Total Taxable Value"
                    .Cells(2, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, (RGB(156, 156, 156)))
                    .Cells(3, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(3, 12).NumberFormat = "0.00"
                    .Cells(3, 12).Value = TotalTaxableValue

                End With
            End If
        Catch ex As Exception
            ' Only the message text is shown, and the Sub then returns normally. A caller cannot
            ' tell that the export stopped early.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
