' Exports B2CL sales data for a chosen company and date range to an Excel worksheet. It builds a
' SQL condition fragment from the form's controls and passes it as the only parameter to the
' ExportToB2CL stored procedure on the web service. It then converts the returned XML into a
' DataSet and writes a fixed layout to the class's worksheet `ws`: a title in row 1, summary
' captions in row 2, summary values in row 3, column headers in row 4 and one invoice per row from
' row 5. `ws` must already point to an open worksheet before the method runs. Every failure goes
' to a single message box.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

#Region "Export B2CL"
    ''' <summary>
    ''' Fills `ws` from the procedure's result sets. Table 0, row 0 supplies the summary totals, and
    ''' table 1 supplies the detail rows. If no table comes back, it writes the same layout with
    ''' zero totals and no detail rows.
    ''' </summary>
    Private Sub Exportb2cl()

        ' Running total of the per-row taxable values, each rounded to two decimals. It ends up in
        ' cell G3 after the detail loop.
        Dim Ttaxablevalue As Double = 0
        Try
            Dim Strcondition As String = ""

            Dim StrXML As String
            Dim xmlDoc As New XmlDocument
            Dim AccountMgr As New ELMEVEX.WovenServ.WovenService
            Dim Params() As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim CondParam As New ELMEVEX.WovenServ.SqlParameter

            ' Val turns a missing or non-numeric Tag into 0, which means no company filter and all
            ' companies. A Tag of "12" appends " and  Sbh.Company_Id=12".
            If Val(TextBoxCompany.Tag) <> 0 Then
                Strcondition = Strcondition & " and  Sbh.Company_Id=" & TextBoxCompany.Tag.ToString
            End If

            ' Style 112 renders the bill date as eight digits (year, month, day), so BETWEEN
            ' compares strings. This sorts in date order only if DtToYMD returns the same
            ' eight-digit form. Both fragments start with "and", so the text continues an existing
            ' condition rather than forming a whole WHERE clause.
            Strcondition = Strcondition & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & modCommon.DtToYMD(DateTimePickerFromDate.Value) & "' and '" & modCommon.DtToYMD(DateTimePickerToDate.Value) & "'"

            ' The whole condition text travels as one string parameter rather than as separate
            ' typed values.
            CondParam.ParameterName = "@Strcond"
            CondParam.DbType = ELMEVEX.WovenServ.DbType.String
            CondParam.Value = Strcondition
            Params = {CondParam}
            ' The service returns an XML node, and its OuterXml is turned back into a DataSet by
            ' modCommon.GetDataSet.
            StrXML = AccountMgr.FillDatasetFromProcedure("ExportToB2CL", Params).OuterXml
            ds = modCommon.GetDataSet(StrXML, "")
            ' Empty-result branch: it draws headers and zero totals so the sheet still shows the
            ' full layout, then returns before any row lookup.
            If ds.Tables.Count = 0 Then
                ' Setting A:K to 28 first leaves columns J and K at that width, while columns 1
                ' through 9 are overridden below.
                ws.Columns("A:K").ColumnWidth = 28
                With ws
                    .Columns(1).ColumnWidth = 22
                    .Columns(2).ColumnWidth = 20
                    .Columns(3).ColumnWidth = 20
                    .Columns(4).ColumnWidth = 24
                    .Columns(5).ColumnWidth = 24
                    .Columns(6).ColumnWidth = 20
                    .Columns(7).ColumnWidth = 24
                    .Columns(8).ColumnWidth = 24
                    .Columns(9).ColumnWidth = 24
                    ' UsedRange covers only the cells already in use at this moment, so cells
                    ' written later keep their own font and fill.
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                    .Cells(1, 1) = "Summary For B2CL(5)"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:A1").Font.Bold = True
                    .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                    .Range("A2:I2").Font.Size = 10
                    .Range("A2:I2").Font.Bold = True
                    .Range("A2:I2").Font.Name = "Times New Roman"
                    .Range("A2:I2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A2:I2").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                    .Range("A3:I3").Font.Size = 11
                    .Range("A3:I3").Font.Bold = False
                    .Range("A3:I3").Font.Name = "Times New Roman"

                    .Range("A4:I4").Font.Size = 10
                    .Range("A4:I4").Font.Bold = True
                    .Range("A4:I4").Font.Name = "Times New Roman"
                    .Range("A4:I4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightSalmon)
                    .Range("A4:I4").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.Black)

                    .Cells(2, 1) = "No. of Invoices"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 1).Value = 0
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Zero totals are written as the string "0.00", and the cell format then shows
                    ' two decimals.
                    .Cells(3, 3).Value = Format(0, "#0.00")
                    .Cells(3, 3).NumberFormat = "0.00"
                    .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 8).Value = Format(0, "#0.00")
                    .Cells(3, 3).NumberFormat = "0.00"
                    .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "Invoice Number"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2) = "Invoice date"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 3) = "Invoice Value"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 4) = "Place Of Supply"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "Applicable % of Tax Rate"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "Rate"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 7) = "Taxable Value"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 8) = "Cess Amount"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 9) = "E-Commerce GSTIN"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                End With
                ' Skips the data-driven layout below, which would fail on the missing table 0.
                Exit Sub
            End If
            ' Same layout as the empty branch, but row 3 is styled across A:K and the totals come
            ' from the data.
            ws.Columns("A:K").ColumnWidth = 28
            With ws
                .Columns(1).ColumnWidth = 22
                .Columns(2).ColumnWidth = 20
                .Columns(3).ColumnWidth = 20
                .Columns(4).ColumnWidth = 24
                .Columns(5).ColumnWidth = 24
                .Columns(6).ColumnWidth = 20
                .Columns(7).ColumnWidth = 24
                .Columns(8).ColumnWidth = 24
                .Columns(9).ColumnWidth = 24
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                .Cells(1, 1) = "Summary For B2CL(5)"
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A1:A1").Font.Bold = True
                .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                .Range("A2:I2").Font.Size = 10
                .Range("A2:I2").Font.Bold = True
                .Range("A2:I2").Font.Name = "Times New Roman"
                .Range("A2:I2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                .Range("A2:I2").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                .Range("A3:K3").Font.Size = 11
                .Range("A3:K3").Font.Bold = False
                .Range("A3:K3").Font.Name = "Times New Roman"

                .Range("A4:I4").Font.Size = 10
                .Range("A4:I4").Font.Bold = True
                .Range("A4:I4").Font.Name = "Times New Roman"
                .Range("A4:I4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightSalmon)
                .Range("A4:I4").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.Black)

                .Cells(2, 1) = "No.of Invoices"
                .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Reads the first row of table 0 directly. If that table has no rows, this throws
                ' and the catch block reports it, leaving the sheet partly written.
                .Cells(3, 1).Value = Trim(ds.Tables(0).Rows(0).Item("Totalinvoice"))
                .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Val keeps only the leading numeric part of the value, and Format turns it into a
                ' two-decimal string such as "1234.50".
                .Cells(3, 3).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                .Cells(3, 3).NumberFormat = "0.00"
                .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ' G2 gets a border here, but G3 is filled only after the detail loop and only when
                ' table 1 exists.
                .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 8).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 8).NumberFormat = "0.00"
                .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(4, 1) = "Invoice Number"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Invoice date"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Invoice Value"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "Place Of Supply"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5) = "Applicable % of Tax Rate"
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 6) = "Rate"
                .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 7) = "Taxable Value"
                .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 8) = "Cess Amount"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9) = "E-Commerce GSTIN"
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Starts at the header row because the counter is incremented before each write,
                ' so the first invoice lands on row 5.
                Dim Trow As Integer = 4

                ' Detail rows are written only when exactly two tables come back. With one table,
                ' or with more than two, the sheet shows the summary alone.
                If ds.Tables.Count = 2 Then
                    Dim dr1 As DataRow
                    For Each dr1 In ds.Tables(1).Rows
                        Trow = Trow + 1
                        ' Lets the form repaint and handle input between rows while a long export
                        ' runs.
                        Application.DoEvents()
                        .Cells(Trow, 1).Value = dr1("Invoice_No")
                        .Cells(Trow, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(Trow, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(Trow, 2).Value = dr1("Sales_Bill_Date")
                        .Cells(Trow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Shows the bill date as day, abbreviated month and two-digit year, for
                        ' example 05-Mar-24 style.
                        .Cells(Trow, 2).NumberFormat = "dd-MMM-yy"

                        .Cells(Trow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(Trow, 3).Value = Format(Val(dr1("Net_Amount")), "#0.00")
                        .Cells(Trow, 3).NumberFormat = "0.00"
                        .Cells(Trow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(Trow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(Trow, 4).Value = dr1("PlaceofSupply")
                        .Cells(Trow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' The applicable-percentage column is left blank on every row but still
                        ' gets a border.
                        .Cells(Trow, 5).Value = ""
                        .Cells(Trow, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(Trow, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        ' The GSTPer field fills the "Rate" column.
                        .Cells(Trow, 6).Value = Format(Val(dr1("GSTPer")), "#0.00")
                        .Cells(Trow, 6).NumberFormat = "0.00"
                        .Cells(Trow, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(Trow, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(Trow, 7).Value = Format(Val(dr1("TaxableValue")), "#0.00")
                        .Cells(Trow, 7).NumberFormat = "0.00"
                        .Cells(Trow, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(Trow, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        ' Format rounds before the sum, so the total is a sum of rounded values. A
                        ' row of 100.456 adds 100.46, not the raw amount, and the string is
                        ' implicitly converted back to Double.
                        Ttaxablevalue = Ttaxablevalue + (Format(Val(dr1("TaxableValue")), "#0.00"))

                        ' The ExciseAmt field fills the "Cess Amount" column.
                        .Cells(Trow, 8).Value = Format(Val(dr1("ExciseAmt")), "#0.00")
                        .Cells(Trow, 8).NumberFormat = "0.00"
                        .Cells(Trow, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(Trow, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        ' The text format is set before the value so Excel stores the GSTIN as
                        ' text instead of converting it into a number.
                        .Cells(Trow, 9).NumberFormat = "@"
                        .Cells(Trow, 9).Value = dr1("E_Commerce_GSTIN")
                    Next

                    .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(3, 7).NumberFormat = "0.00"
                    ' Writes the accumulated taxable total under the "Taxable Value" column's
                    ' summary caption. It is 0 when table 1 has no rows.
                    .Cells(3, 7).Value = Ttaxablevalue

                End If

            End With

        Catch ex As Exception
            ' Any exception from the service call, the DataSet conversion or Excel ends the export
            ' here. Rows already written stay on the sheet.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class
End Namespace
