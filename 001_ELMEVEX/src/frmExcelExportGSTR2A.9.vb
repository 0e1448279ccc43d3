' Fills an Excel worksheet with a summary of export invoices for the current company. A condition
' string limiting rows to the current company and invoice type E is passed to the ExportToExp
' stored procedure through WovenService. The XML reply is turned into a DataSet with GetDataSet.
' The first row of table 0 feeds the summary cells, and each row of table 1 becomes one detail
' line. The taxable values are summed during the loop and written to the summary only afterwards.
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into the worksheet ws, so ws must refer to an open sheet before this is called. Rows
    ''' 1 to 4 hold the title, summary labels, summary values and detail headers, and detail lines
    ''' start at row 5.
    ''' </summary>
    Private Sub ExporttoExp()
        Try
            Dim strSql As String

            strSql = ""
            Dim Total As Double = 0

            Dim Response As String
            Dim doc As New System.Xml.XmlDocument
            Dim strword As String
            Dim STRMainSt As String
            Dim Totinvoice As String
            Dim ApplicableFlag As String
            Dim objWovenService As New WovenServ.WovenService
            Dim dsDataSet As New DataSet
            Dim spm As New WovenServ.SqlParameter()
            Dim spms(0) As WovenServ.SqlParameter
            ' The procedure receives this text as @Strcond and appends it to its own filter. Val
            ' turns a non-numeric company id into 0.
            strSql = strSql & "and SBH.COMPANY_ID = " & Val(modCommon.gblCompId) & ""

            strSql = strSql & "and SBH.InvoiceType='E' "

            spm.ParameterName = "@Strcond"
            spm.DbType = WovenServ.DbType.String
            spm.Value = strSql
            spms(0) = spm
            ' OuterXml serialises the returned node to text, which is what GetDataSet parses.
            Response = objWovenService.FillDatasetFromProcedure("ExportToExp", spms).OuterXml
            dsDataSet = GetDataSet(Response, "")

            ' Only an empty table set is caught here. A table 0 with no rows makes Rows(0) below
            ' throw, and the Catch block handles that.
            If dsDataSet.Tables.Count = 0 Then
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
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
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
                .Cells(3, 2).Value = dsDataSet.Tables(0).Rows(0).Item("Totalinvoice")
                .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(2, 4) = "Total Invoice Value"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Format gives two-decimal text, for example 1234.5 becomes "1234.50".
                ' NumberFormat keeps the cell displaying two decimals.
                .Cells(3, 4).Value = Format(Val(dsDataSet.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(2, 6) = "No. of Shipping Bill"
                .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 6).Value = dsDataSet.Tables(0).Rows(0).Item("Totalinvoice")
                .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ' Only the label is written here, because the taxable total is known only after
                ' the detail loop.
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
                Dim intRow As Integer
                ' Starting at 4 and incrementing before each write puts the first invoice on row
                ' 5, right under the headers.
                intRow = 4

                For Each objRow As DataRow In dsDataSet.Tables(1).Rows
                    intRow = intRow + 1
                    ' Lets the form process messages between the slow per-cell COM calls.
                    Application.DoEvents()
                    .Cells(intRow, 2).Value = objRow.Item("Invoice_No")
                    .Cells(intRow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The number format is set before the value, so the date appears as
                    ' dd/MM/yyyy.
                    .Cells(intRow, 3).NumberFormat = "dd/MM/yyyy"
                    .Cells(intRow, 3).Value = objRow.Item("Sales_Bill_Date")
                    .Cells(intRow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(intRow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(intRow, 4).Value = Format(Val(objRow.Item("Net_Amount")), "#0.00")
                    .Cells(intRow, 4).NumberFormat = "0.00"
                    .Cells(intRow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(intRow, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(intRow, 8).Value = Format(Val(objRow.Item("GSTPer")), "#0.00")
                    .Cells(intRow, 8).NumberFormat = "0.00"
                    .Cells(intRow, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(intRow, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(intRow, 9).Value = Format(Val(objRow.Item("TaxableValue")), "#0.00")
                    .Cells(intRow, 9).NumberFormat = "0.00"
                    .Cells(intRow, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(intRow, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' Each value is rounded to two decimals by Format before it is added. For
                    ' example, 100.456 and 200.004 add up as 100.46 + 0.00... more exactly 100.46
                    ' + 200.00 = 300.46.
                    Total = Total + Format(Val(objRow.Item("TaxableValue")), "#0.00")
                Next
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 9).NumberFormat = "0.00"
                ' Puts the accumulated total in I3, under the "TOTAL TAXABLE VAL" label.
                .Cells(3, 9).Value = Total
            End With

        Catch ex As Exception
            ' Any failure shows only the message text, and any cells already written stay on the
            ' sheet.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
End Namespace
