' Reads the current company's export invoices (InvoiceType 'E') through the web service's
' "ExportToExp" procedure and writes them to the worksheet ws as an EXP(6) summary followed by one
' row per invoice. The procedure's XML result becomes a DataSet. Table 0 supplies the summary
' figures for row 3, and table 1 supplies the invoice rows that start at row 5. Row 1 holds the
' title, row 2 the summary captions and row 4 the column headers. The taxable total in I3 is added
' up while the rows are written, so it is filled in only after the loop.
Imports Microsoft.Office.Interop
Imports XlBorderWeight = Microsoft.Office.Interop.Excel.XlBorderWeight
Imports XlColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex
Imports Microsoft.Office.Interop.Excel.XlPivotFieldDataType
Imports Microsoft.Office.Interop.Excel.XlConsolidationFunction
Imports Microsoft.Office.Interop.Excel.XlPivotTableVersionList
Imports XlHAlign = Microsoft.Office.Interop.Excel.XlHAlign
Imports System.Data.SqlClient
Imports ELMEVEX.WovenServ
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form


    Private Sub ExporttoExp()
        Try
            Dim strCond As String = ""
            Dim dblTotVal As Double = 0
            Dim strresult As String
            Dim doc As New Xml.XmlDocument
            Dim serviceProxy As New WovenServ.WovenService
            Dim args(0) As WovenServ.SqlParameter
            Dim ds As New DataSet

            Dim sparam As New WovenServ.SqlParameter


            ' The filter is built as SQL text and sent as the single @Strcond argument. Val turns
            ' gblCompId into a number, and a value that does not start with digits becomes 0.
            strCond = strCond & "and SBH.COMPANY_ID = " & Val(gblCompId)
            strCond = strCond & "and SBH.InvoiceType='E' "


            sparam.ParameterName = "@Strcond"
            sparam.DbType = WovenServ.DbType.String
            sparam.Value = strCond
            args(0) = sparam

            ' OuterXml serialises the returned XML so that GetDataSet can rebuild it as a DataSet.
            strresult = serviceProxy.FillDatasetFromProcedure("ExportToExp", args).OuterXml
            ds = GetDataSet(strresult, "")

            ' Only the table count is checked. An empty table 0 or a missing table 1 makes the
            ' reads below throw, and the Catch at the end then shows the error.
            If ds.Tables.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            ws.Columns("A:I").ColumnWidth = 28

            With ws
                .Columns(1).ColumnWidth = 15
                .Columns(2).ColumnWidth = 20
                .Columns(3).ColumnWidth = 20
                .Columns(4).ColumnWidth = 24
                .Columns(5).ColumnWidth = 24
                .Columns(6).ColumnWidth = 20
                .Columns(7).ColumnWidth = 24
                .Columns(8).ColumnWidth = 24

                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                .Cells(1, 1) = "Summary For EXP(6)"
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Range("A2:I2").Font.Size = 10
                .Range("A2:I2").Font.Bold = True
                .Range("A2:I2").Font.Name = "Times New Roman"
                .Range("A3:I3").Font.Size = 11
                .Range("A3:I3").Font.Bold = False
                .Range("A3:I3").Font.Name = "Times New Roman"
                .Range("A4:I4").Font.Size = 10
                .Range("A4:I4").Font.Bold = True
                .Range("A4:I4").Font.Name = "Times New Roman"

                .Cells(2, 2) = " No. of Invoices"
                .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' B3 and F3 both come from Totalinvoice, so the shipping bill count shown always
                ' equals the invoice count.
                .Cells(3, 2).Value = ds.Tables(0).Rows(0).Item("Totalinvoice")
                .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                .Cells(2, 4) = "Total Invoice Value"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Val yields 0 for null or non-numeric text. Format then rounds to two decimals,
                ' so 1234.5 becomes "1234.50", and the cell is written as text with a 0.00 number
                ' format.
                .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                .Cells(2, 6) = "No. of Shipping Bill"
                .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 6).Value = ds.Tables(0).Rows(0).Item("Totalinvoice")
                .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                .Cells(2, 9) = "TOTAL TAXABLE VAL"
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 1) = "Export Type"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Invoice Number"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Invoice date"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "Invoice Value"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5) = "Port Code"
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 6) = "Shipping Bill Number"
                .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 7) = "Shipping Bill Date"
                .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 8) = "Rate"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9) = "Taxable Value"
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Row 4 holds the headers, so the increment at the top of the loop puts the first
                ' invoice on row 5.
                Dim r As Integer = 4
                For Each row As DataRow In ds.Tables(1).Rows
                    r = r + 1

                    ' Lets the form handle pending window messages so the UI stays responsive
                    ' while a long invoice list is written cell by cell.
                    Application.DoEvents()

                    .Cells(r, 2).Value = row("Invoice_No")
                    .Cells(r, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(r, 3).NumberFormat = "dd/MM/yyyy"
                    .Cells(r, 3).Value = row("Sales_Bill_Date")
                    .Cells(r, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(r, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(r, 4).Value = Format(Val(row("Net_Amount")), "#0.00")
                    .Cells(r, 4).NumberFormat = "0.00"
                    .Cells(r, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(r, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(r, 8).Value = Format(Val(row("GSTPer")), "#0.00")
                    .Cells(r, 8).NumberFormat = "0.00"
                    .Cells(r, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(r, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(r, 9).Value = Format(Val(row("TaxableValue")), "#0.00")
                    .Cells(r, 9).NumberFormat = "0.00"
                    .Cells(r, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(r, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' Format returns a string, which is converted back to Double for the addition.
                    ' Each value is therefore rounded to two decimals before it is summed, so
                    ' 10.126 and 5.5 add up to 10.13 + 5.50 = 15.63.
                    dblTotVal = dblTotVal + Format(Val(row("TaxableValue")), "#0.00")
                Next
                ' The caption in I2 was written before the loop. Its border and the I3 total are
                ' set here, once dblTotVal holds the sum of every row.
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 9).NumberFormat = "0.00"
                .Cells(3, 9).Value = dblTotVal

            End With
        Catch ex As Exception
            ' Only the exception message is shown, and any cells already written stay on the
            ' sheet.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
End Namespace
