' Builds the B2C sheet of the GST export: it turns the chosen company and date range into a
' condition string, runs the ExportToB2C procedure through WovenService, and writes the returned
' data into the cells of ws. The first result table gives one summary row, shown as labels in row
' 2 and values in row 3. The second table gives one line per invoice, written from row 5 downward
' under the column headers of row 4. When fewer than two tables come back, only the title, summary
' and headers are written. The taxable values are summed while the detail rows are written, and
' that total goes into row 3 only after the loop ends.
Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.Drawing.Color
Imports ELMEVEX.WovenServ
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ws with the title, the summary block, the column headers and the detail rows, in that
    ''' order. Every cell it labels or fills gets the same thin grey border through BorderAround.
    ''' Any exception raised along the way is caught at the end, shown as a message box, and ends
    ''' the export.
    ''' </summary>
    Private Sub Exportb2C()
        ' Running sum of the rounded taxable values of the detail rows. It is written to cell (3,
        ' 10) once the loop has finished.
        Dim Totaltaxableval As Double = 0
        Try
            Dim Condstr As String
            Dim str As String
            Dim Xmldoc As New XmlDocument
            Dim woven As New WovenService
            Dim ds As New DataSet
            Dim myparameter(0) As SqlParameter
            Dim Param As New SqlParameter
            ' Each piece added below begins with " and ", so Condstr is a run of extra conditions
            ' rather than a complete clause.
            Condstr = ""

            ' The company filter is added only when the Tag parses to a nonzero number. For
            ' example, a Tag of "12.7" gives Val 12.7, which CLng rounds to 13, producing " and
            ' Sbh.Company_Id=13".
            If Val(TextBoxCompany.Tag) <> 0 Then
                Condstr = Condstr & " and  Sbh.Company_Id=" & CLng(Val(TextBoxCompany.Tag)).ToString
            End If

            ' The bill date is converted to SQL Server style 112 text (yyyymmdd) and compared as
            ' text. The range therefore works as a date range only when DtToYMD returns the same
            ' eight-digit form, and both ends are inclusive.
            Condstr = Condstr & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

            ' The whole condition travels to the procedure as one string parameter, @Strcond, held
            ' in a one-element array.
            Param.ParameterName = "@Strcond"
            Param.DbType = WovenServ.DbType.String
            Param.Value = Condstr
            myparameter(0) = Param
            ' The procedure result is taken as XML text through OuterXml and then rebuilt into a
            ' DataSet by GetDataSet, so ds holds fresh tables rather than the object the service
            ' returned.
            str = woven.FillDatasetFromProcedure("ExportToB2C", myparameter).OuterXml
            ds = GetDataSet(str, "")

            ' With fewer than two tables there are no detail rows to write. This branch writes
            ' only the title, the summary values and the headers, then leaves the sub.
            If ds.Tables.Count < 2 Then
                ' All columns A to K start at width 28. Columns 2, 3, 6 and 7 are then narrowed to
                ' 15 or 18, so the per-column widths below are the ones that last.
                ws.Columns("A:K").ColumnWidth = 28
                With ws

                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
                    .Columns(1).ColumnWidth = 28
                    .Columns(2).ColumnWidth = 15
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 28
                    .Columns(5).ColumnWidth = 28
                    .Columns(6).ColumnWidth = 15
                    .Columns(7).ColumnWidth = 15
                    .Columns(8).ColumnWidth = 28
                    .Columns(9).ColumnWidth = 28
                    .Columns(10).ColumnWidth = 28
                    .Columns(11).ColumnWidth = 28

                    ' Row layout: row 1 holds the title, row 2 the summary labels, row 3 the
                    ' summary values, and row 4 the column headers. Rows 2 and 4 are bold at size
                    ' 10, and row 3 is regular at size 11.
                    .Cells(1, 1) = "Summary For B2C(4)"
                    .Cells(1, 1).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Range("A2:K2").Font.Size = 10
                    .Range("A2:K2").Font.Bold = True
                    .Range("A2:K2").Font.Name = "Times New Roman"
                    .Range("A3:K3").Font.Size = 11
                    .Range("A3:K3").Font.Bold = False
                    .Range("A3:K3").Font.Name = "Times New Roman"
                    .Range("A4:K4").Font.Size = 10
                    .Range("A4:K4").Font.Bold = True
                    .Range("A4:K4").Font.Name = "Times New Roman"


                    .Cells(2, 1) = "NO. OF RECIPIENTS"
                    .Cells(2, 1).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    ' Summary values come only from the first row of table 0. Counts are trimmed
                    ' text, while money values are passed through Val and Format "#0.00", so
                    ' 1234.5 shows as "1234.50" and non-numeric text becomes "0.00".
                    .Cells(3, 1).Value = Trim(ds.Tables(0).Rows(0).Item("TotalRecipients"))
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 2) = "NO.OF INVOICE"
                    .Cells(2, 2).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Totalinvoice"))
                    .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 4) = "TOTAL INVOICE VALUE "
                    .Cells(2, 4).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                    .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(2, 11) = "TOTAL CESS"
                    .Cells(2, 11).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                    .Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' These headers name columns 1 to 11, and each detail row below fills the same
                    ' eleven columns in the same order.
                    .Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                    .Cells(4, 1).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 2) = "INVOICE NO"
                    .Cells(4, 2).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(4, 3) = "INVOICE DATE"
                    .Cells(4, 3).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 4) = "INVOICE VALUE"
                    .Cells(4, 4).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 5) = "PLACE OF SUPPLY"
                    .Cells(4, 5).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 6) = "REVERSE CHARGE"
                    .Cells(4, 6).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 7) = "INVOICE TYPE"
                    .Cells(4, 7).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 8) = "E-COMMERCE GSTIN"
                    .Cells(4, 8).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 9) = "RATE"
                    .Cells(4, 9).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 10) = "TAXABLE VALUE"
                    .Cells(4, 10).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(4, 11) = "CESS AMOUNT"
                    .Cells(4, 11).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                End With
                ' Leaving here skips the detail loop and the taxable total, so cell (3, 10) stays
                ' empty in this case.
                Exit Sub
            End If

            ' From here the same title, summary and header layout as the short path is written
            ' before the detail rows are added.
            ws.Columns("A:K").ColumnWidth = 28
            With ws
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
                .Columns(1).ColumnWidth = 28
                .Columns(2).ColumnWidth = 15
                .Columns(3).ColumnWidth = 18
                .Columns(4).ColumnWidth = 28
                .Columns(5).ColumnWidth = 28
                .Columns(6).ColumnWidth = 15
                .Columns(7).ColumnWidth = 15
                .Columns(8).ColumnWidth = 28
                .Columns(9).ColumnWidth = 28
                .Columns(10).ColumnWidth = 28
                .Columns(11).ColumnWidth = 28

                .Cells(1, 1) = "Summary For B2C(4)"
                .Cells(1, 1).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Range("A2:K2").Font.Size = 10
                .Range("A2:K2").Font.Bold = True
                .Range("A2:K2").Font.Name = "Times New Roman"
                .Range("A3:K3").Font.Size = 11
                .Range("A3:K3").Font.Bold = False
                .Range("A3:K3").Font.Name = "Times New Roman"
                .Range("A4:K4").Font.Size = 10
                .Range("A4:K4").Font.Bold = True
                .Range("A4:K4").Font.Name = "Times New Roman"


                .Cells(2, 1) = "NO. OF RECIPIENTS"
                .Cells(2, 1).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(3, 1).Value = Trim(ds.Tables(0).Rows(0).Item("TotalRecipients"))
                .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Cells(2, 2) = "NO.OF INVOICE"
                .Cells(2, 2).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Totalinvoice"))
                .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Cells(2, 4) = "TOTAL INVOICE VALUE "
                .Cells(2, 4).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(2, 11) = "TOTAL CESS"
                .Cells(2, 11).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                .Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                .Cells(4, 1).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 2) = "INVOICE NO"
                .Cells(4, 2).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(4, 3) = "INVOICE DATE"
                .Cells(4, 3).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 4) = "INVOICE VALUE"
                .Cells(4, 4).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 5) = "PLACE OF SUPPLY"
                .Cells(4, 5).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 6) = "REVERSE CHARGE"
                .Cells(4, 6).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 7) = "INVOICE TYPE"
                .Cells(4, 7).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 8) = "E-COMMERCE GSTIN"
                .Cells(4, 8).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 9) = "RATE"
                .Cells(4, 9).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 10) = "TAXABLE VALUE"
                .Cells(4, 10).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(4, 11) = "CESS AMOUNT"
                .Cells(4, 11).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))

                Dim k As Integer

                ' k holds the sheet row being written. It starts at the header row 4 and is raised
                ' before each write, so the first invoice lands on row 5 and the third on row 7.
                k = 4
                For Each dr As DataRow In ds.Tables(1).Rows
                    k = k + 1
                    ' Lets the form process pending window messages between rows, so the screen
                    ' keeps redrawing while a long export runs.
                    System.Windows.Forms.Application.DoEvents()

                    .Cells(k, 1).Value = dr.Item("GSTNo")
                    .Cells(k, 1).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(k, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ' The invoice number is written into a text-formatted cell so it is shown
                    ' exactly as stored rather than as a typed number.
                    .Cells(k, 2).NumberFormat = "@"
                    .Cells(k, 2).Value = dr.Item("Invoice_No").ToString
                    .Cells(k, 2).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(k, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    ' The date value is written into a cell formatted as day/month/year, so Excel
                    ' shows the stored date in that form.
                    .Cells(k, 3).NumberFormat = "dd/MM/yyyy"
                    .Cells(k, 3).Value = dr.Item("Sales_Bill_Date")
                    .Cells(k, 3).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(k, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ' Money and rate columns are first formatted to two-decimal text with Format,
                    ' then given the "0.00" number format. Val turns missing or non-numeric values
                    ' into 0, shown as 0.00.
                    .Cells(k, 4).Value = Format(Val(dr.Item("Net_Amount")), "#0.00")
                    .Cells(k, 4).NumberFormat = "0.00"
                    .Cells(k, 4).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(k, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(k, 5).Value = dr.Item("PlaceofSupply")
                    .Cells(k, 5).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))

                    .Cells(k, 6).Value = dr.Item("ReverseCharge")
                    .Cells(k, 6).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))

                    .Cells(k, 7).Value = dr.Item("Invoice_Type")
                    .Cells(k, 7).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))

                    .Cells(k, 8).Value = dr.Item("E_Commerce_GSTIN")
                    .Cells(k, 8).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))

                    ' The rate is shown with two decimals, so a GSTPer of 18 appears as 18.00.
                    .Cells(k, 9).Value = Format(Val(dr.Item("GSTPer")), "#0.00")
                    .Cells(k, 9).NumberFormat = "0.00"
                    .Cells(k, 9).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(k, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(k, 10).Value = Format(Val(dr.Item("TaxableValue")), "#0.00")
                    .Cells(k, 10).NumberFormat = "0.00"
                    .Cells(k, 10).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(k, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ' The sum adds the two-decimal text converted back to a number, so it is the
                    ' total of the rounded values. For example, 100.456 and 50.004 add as 100.46 +
                    ' 50.00 = 150.46.
                    Totaltaxableval = Totaltaxableval + Format(Val(dr.Item("TaxableValue")), "#0.00")

                    ' The CESS AMOUNT column is filled from ExciseAmt, formatted like the other
                    ' money columns.
                    .Cells(k, 11).Value = Format(Val(dr.Item("ExciseAmt")), "#0.00")
                    .Cells(k, 11).NumberFormat = "0.00"
                    .Cells(k, 11).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                    .Cells(k, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                Next
                ' The total taxable label and value are written only after the loop, because
                ' Totaltaxableval is complete only once every detail row has been added.
                .Cells(2, 10) = "TOTAL TAXABLE VAL"
                .Cells(2, 10).BorderAround(, 2, 48, Microsoft.VisualBasic.RGB(156, 156, 156))
                .Cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(3, 10).NumberFormat = "0.00"
                .Cells(3, 10).Value = Totaltaxableval
            End With
        Catch ex As Exception
            ' Any failure, whether in the service call, the dataset or a cell write, is shown only
            ' as its message. Rows already written stay in ws.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
