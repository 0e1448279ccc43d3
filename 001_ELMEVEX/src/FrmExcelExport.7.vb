' Builds an export summary in the worksheet held by ws. It first calls the "ExportToExp" procedure
' through the web service, filtered by the current company and invoice type 'E', and turns the
' returned XML into a DataSet. Rows 1 to 3 then get a summary block, and row 4 gets column
' headers. Each detail record follows from row 5 down. The first result table feeds the summary,
' and the second feeds the detail rows. ws must point to a worksheet before ExporttoExp runs,
' because the method only writes into it.
Imports System.Xml
Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Target sheet for ExporttoExp; it is never assigned here, so it must be set before the method
    ''' runs.
    ''' </summary>
    Dim ws As Excel.Worksheet
    ''' <summary>
    ''' Any exception is caught and shown in a message box. Cells already written stay on the sheet.
    ''' </summary>
    Private Sub ExporttoExp()
        Try


            ' Running total of the rounded taxable values from table 1, written to I3 after the
            ' loop.
            Dim Count As Double = 0

            Dim strOrderApproval As String = ""
            Dim xmlDoc As New XmlDocument
            Dim objService As New WovenServ.WovenService

            Dim strXML As String
            Dim sqlParam() As WovenServ.SqlParameter
            Dim dsReportData As New DataSet
            Dim objParam As New WovenServ.SqlParameter


            ' Val turns gblCompId into a number, so a non-numeric id becomes 0 in the condition
            ' text.
            strOrderApproval = strOrderApproval & "and SBH.COMPANY_ID = " & Val(gblCompId)
            strOrderApproval = strOrderApproval & "and SBH.InvoiceType='E' "


            objParam.ParameterName = "@Strcond"
            objParam.DbType = WovenServ.DbType.String
            objParam.Value = strOrderApproval
            sqlParam = New WovenServ.SqlParameter() {objParam}
            ' The result node's OuterXml is turned back into a DataSet by GetDataSet.
            strXML = objService.FillDatasetFromProcedure("ExportToExp", sqlParam).OuterXml

            dsReportData = GetDataSet(strXML, "")

            ' Only a result with no tables stops here. An empty first table reaches Rows(0) and
            ' raises an exception, which the Catch reports.
            If dsReportData.Tables.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            ws.Columns("A:I").ColumnWidth = 28
            With ws

                With .Columns(1)
                    .ColumnWidth = 15
                End With
                With .Columns(2)
                    .ColumnWidth = 20
                End With
                With .Columns(3)
                    .ColumnWidth = 20
                End With
                With .Columns(4)
                    .ColumnWidth = 24
                End With
                With .Columns(5)
                    .ColumnWidth = 24
                End With
                With .Columns(6)
                    .ColumnWidth = 20
                End With
                With .Columns(7)
                    .ColumnWidth = 24
                End With
                With .Columns(8)
                    .ColumnWidth = 24
                End With

                ' Applies to the sheet's used range as it stands before any cell below is written.
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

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
                ' Row 3 holds the summary values under the row 2 labels, all taken from the first
                ' row of table 0.
                .Cells(3, 2).Value = dsReportData.Tables(0).Rows(0).Item("Totalinvoice")
                .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(2, 4) = "Total Invoice Value"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Val then Format gives two decimals, e.g. "1234.5" becomes "1234.50";
                ' NumberFormat keeps that display.
                .Cells(3, 4).Value = Format(Val(dsReportData.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                .Cells(3, 4).NumberFormat = "0.00"
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(2, 6) = "No. of Shipping Bill"
                .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' The shipping bill count reuses the Totalinvoice field, so it always equals the
                ' invoice count.
                .Cells(3, 6).Value = dsReportData.Tables(0).Rows(0).Item("Totalinvoice")
                .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                ' The I3 value under this label is written only after the loop has summed the
                ' detail rows.
                .Cells(2, 9) = "TOTAL TAXABLE VAL"
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                '***********Header Details*********************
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

                ' i starts on the header row and is incremented before each write, so the first
                ' record lands on row 5.
                Dim i As Integer = 4
                For Each row As DataRow In dsReportData.Tables(1).Rows
                    i = i + 1

                    ' Lets the form keep handling messages while a long table is written cell by
                    ' cell.
                    Application.DoEvents()
                    .Cells(i, 2).Value = row("Invoice_No")
                    .Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 3).NumberFormat = "dd/MM/yyyy"
                    .Cells(i, 3).Value = row("Sales_Bill_Date")
                    .Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(i, 4).Value = Format(Val(row("Net_Amount")), "#0.00")
                    .Cells(i, 4).NumberFormat = "0.00"
                    .Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(i, 8).Value = Format(Val(row("GSTPer")), "#0.00")
                    .Cells(i, 8).NumberFormat = "0.00"
                    .Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(i, 9).Value = Format(Val(row("TaxableValue")), "#0.00")
                    .Cells(i, 9).NumberFormat = "0.00"
                    .Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(i, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' Format returns a string that VB converts back to Double, so each value is
                    ' rounded first: 100.456 adds 100.46.
                    Count += Format(Val(row("TaxableValue")), "#0.00")

                Next row
                .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 9).NumberFormat = "0.00"
                ' Count holds the sum of the rounded values from every detail row.
                .Cells(3, 9).Value = Count
            End With
        Catch ex As Exception
            ' Shows only the exception message, with no title or icon.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
End Namespace
