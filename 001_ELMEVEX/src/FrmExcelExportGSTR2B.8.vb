' Exports the company's export invoices (type 'E') to the form's Excel worksheet in a
' return-summary layout. ExporttoExp sends a filter string to the ExportToExp stored procedure
' through the web service and converts the returned XML into a DataSet. The first table supplies
' one summary row and the second supplies one detail row per invoice. The method writes a title,
' summary labels and values, column headers, and then the detail rows. Finally it writes the
' taxable-value total it accumulated during the detail loop.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Color
Imports System.Xml
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

#Region "Export Type E and G"

    Private Sub ExporttoExp()
        Try
            Dim Strcond As String = ""
            Dim Xmldoc As New XmlDocument
            Dim BtObj As New WovenServ.WovenService
            Dim paramList(0) As WovenServ.SqlParameter 'Declaring size of array
            Dim _RetDs As New DataSet
            Dim objParam As New WovenServ.SqlParameter
            Dim XMLResult As String
            Dim ExpValue As Double = 0

            ' The filter is passed to the procedure as one string in the @Strcond parameter, so
            ' each fragment starts with "and" for the procedure to append to its own condition.
            Strcond = Strcond & "and SBH.COMPANY_ID = " & Val(modCommon.gblCompId)
            Strcond = Strcond & "and SBH.InvoiceType='E' "

            objParam.ParameterName = "@Strcond"
            objParam.DbType = WovenServ.DbType.String
            objParam.Value = Strcond
            paramList(0) = objParam
            XMLResult = BtObj.FillDatasetFromProcedure("ExportToExp", paramList).OuterXml
            _RetDs = GetDataSet(XMLResult, "")
            ' This only catches a DataSet with no tables; the code below still assumes table 0 has
            ' a row and table 1 exists.
            If _RetDs.Tables.Count = 0 Then
                MsgBox("Record Not Found", vbCritical, Me.Text)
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
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

                ' Row 1 holds the title, row 2 the summary labels, row 3 the summary values, row 4
                ' the detail headers, and detail rows start at row 5.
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
                ' Row 0 of the first table holds the aggregates, so B3 shows its Totalinvoice
                ' count.
                .Cells(3, 2).Value = _RetDs.Tables(0).Rows(0)("Totalinvoice")
                .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(2, 4) = "Total Invoice Value"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Format rounds to two decimals before the value is written, so 1234.5 is stored
                ' as "1234.50". The number format keeps Excel displaying two places.
                .Cells(3, 4).Value = Format(Val(_RetDs.Tables(0).Rows(0)("TotalValue")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(2, 6) = "No. of Shipping Bill"
                .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' F3 shows the same Totalinvoice field as B3.
                .Cells(3, 6).Value = _RetDs.Tables(0).Rows(0)("Totalinvoice")
                .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ' I3, under this label, stays empty until the loop has summed the taxable values.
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
                Dim I As Integer = 5

                For Each objDr As DataRow In _RetDs.Tables(1).Rows
                    ' DoEvents lets the form repaint while many rows are written through COM.
                    System.Windows.Forms.Application.DoEvents()

                    .Cells(I, 2).Value = objDr("Invoice_No")
                    .Cells(I, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' The date format is set before the value so the cell displays the date as
                    ' day/month/year.
                    .Cells(I, 3).NumberFormat = "dd/MM/yyyy"
                    .Cells(I, 3).Value = objDr("Sales_Bill_Date")
                    .Cells(I, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(I, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    .Cells(I, 4).Value = Format(Val(objDr("Net_Amount")), "#0.00")
                    .Cells(I, 4).NumberFormat = "0.00"
                    .Cells(I, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(I, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(I, 8).Value = Format(Val(objDr("GSTPer")), "#0.00")
                    .Cells(I, 8).NumberFormat = "0.00"
                    .Cells(I, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(I, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(I, 9).Value = Format(Val(objDr("TaxableValue")), "#0.00")
                    .Cells(I, 9).NumberFormat = "0.00"
                    .Cells(I, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(I, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' The string returned by Format is converted back to Double, so the total adds
                    ' the rounded values. For example, 100.456 and 10.004 add 100.46 and 10.00,
                    ' giving 110.46.
                    ExpValue += Format(Val(objDr("TaxableValue")), "#0.00")

                    I = I + 1
                Next

                ' The border on I2 is redrawn after the loop, next to the total that is written
                ' below.
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 9).NumberFormat = "0.00"
                ' ExpValue is written as a Double rather than a formatted string. The "0.00"
                ' format applied first controls how it is displayed.
                .Cells(3, 9).Value = ExpValue

            End With

        Catch ex As Exception
            ' Any failure, including a missing summary row or column, ends the export with only
            ' the exception message shown. Rows already written stay in the worksheet.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
