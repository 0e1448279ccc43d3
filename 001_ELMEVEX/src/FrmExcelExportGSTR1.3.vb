' Fills the form's Excel worksheet `ws` with a B2C summary built from sales bills returned by a
' web service. Exportb2C builds a condition string from the company and date pickers and passes it
' as the only parameter of the "ExportToB2C" procedure through WovenService. It turns the returned
' XML into a DataSet with GetDataSet, then writes the headers and a summary row from the first
' table and, when a second table exists, one row per bill plus a taxable-value total. `ws` is form
' state and must reference a worksheet before the call; any error is shown in a message box
' instead of being raised.
Imports System.Xml
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Web
Imports System.Data.OleDb
Imports Newtonsoft
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.IO.StringReader
Imports System.IO.StringWriter
Imports System.Security
Imports System.Net.WebClient
Imports System.IO.Compression

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    Private Sub Exportb2C()
        ' Running sum of the per-row taxable values; it is written to J3 only in the branch that
        ' has detail rows.
        Dim TotTaxval As Double = 0

        Try
            ' Every clause added here begins with " and ", so the string is a fragment of
            ' conditions, not a complete WHERE clause.
            Dim Strcon As String = ""
            Dim VXmlDoc As New XmlDocument
            Dim ds As New DataSet
            Dim objService As WovenServ.WovenService = New WovenServ.WovenService()
            Dim parameters As WovenServ.SqlParameter = New WovenServ.SqlParameter

            ' Val turns an empty or non-numeric Tag into 0, which leaves out the company filter; a
            ' Tag of "5" appends " and  Sbh.Company_Id=5".
            If Val(TextBoxCompany.Tag) <> 0 Then
                Strcon = Strcon & " and  Sbh.Company_Id=" & Val(TextBoxCompany.Tag)
            End If

            ' Both bill dates and bounds are compared as text from convert style 112, an
            ' eight-digit year-month-day form, so the range is correct only if DtToYMD yields the
            ' same digit layout.
            Strcon = Strcon + " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and " + "'" & DtToYMD(DateTimePickerToDate.Value) + "'"


            ' The whole condition string travels as one string parameter named @Strcond.
            parameters.ParameterName = "@Strcond"
            parameters.DbType = WovenServ.DbType.String
            parameters.Value = Strcon

            ' The service takes an array, here of one parameter.
            Dim pvParameters As WovenServ.SqlParameter() = New WovenServ.SqlParameter() {parameters}
            ' FillDatasetFromProcedure returns an XML node; OuterXml serialises it so GetDataSet
            ' can rebuild the tables.
            Dim vXmlSring As String = objService.FillDatasetFromProcedure("ExportToB2C", pvParameters).OuterXml

            ds = GetDataSet(vXmlSring, "")


            ' With fewer than two tables only the headers and summary row are written. Both
            ' branches still read Tables(0).Rows(0), so a missing or empty first table throws and
            ' ends in the message box.
            If ds.Tables.Count < 2 Then
                ' This width for A:K is overridden column by column just below.
                ws.Columns("A:K").ColumnWidth = 28
                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    ' UsedRange covers only cells already in use when this runs, so later cells
                    ' keep the sheet's default fill.
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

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

                    ' Thin border with colour index 48 and a grey RGB colour; the same call styles
                    ' every header and data cell below.
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A2:K2").Font.Size = 10
                    .Range("A2:K2").Font.Bold = True
                    .Range("A2:K2").Font.Name = "Times New Roman"

                    ' Row 3 holds the summary values, so it is left unbolded at size 11 while rows
                    ' 2 and 4 are bold labels.
                    .Range("A3:K3").Font.Size = 11
                    .Range("A3:K3").Font.Bold = False
                    .Range("A3:K3").Font.Name = "Times New Roman"

                    .Range("A4:K4").Font.Size = 10
                    .Range("A4:K4").Font.Bold = True
                    .Range("A4:K4").Font.Name = "Times New Roman"

                    .Cells(2, 1) = "NO. OF RECIPIENTS"
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The summary values come from the first row of table 0; columns C and E to J
                    ' of row 3 are left empty here.
                    .Cells(3, 1).Value = Trim((ds.Tables(0).Rows(0).Item("TotalRecipients")))
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 2) = "NO.OF INVOICE"
                    .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 2).Value = Trim((ds.Tables(0).Rows(0).Item("Totalinvoice")))
                    .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 4) = "TOTAL INVOICE VALUE "
                    .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Val reads the leading number of the text and Format turns it into a
                    ' two-decimal string, e.g. "1234.5" becomes "1234.50".
                    .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                    .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(2, 11) = "TOTAL CESS"
                    .Cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                    .Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ' Row 4 holds the column headers; detail rows, when present, start at row 5.
                    .Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 2) = "INVOICE NO"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 3) = "INVOICE DATE"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 4) = "INVOICE VALUE"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 5) = "PLACE OF SUPPLY"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 6) = "REVERSE CHARGE"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 7) = "INVOICE TYPE"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 8) = "E-COMMERCE GSTIN"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 9) = "RATE"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 10) = "TAXABLE VALUE"
                    .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 11) = "CESS AMOUNT"
                    .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                End With


            Else

                ' Same layout as the summary-only branch; a change to headers, widths or summary
                ' cells must be made in both branches to keep the two outputs alike.
                ws.Columns("A:K").ColumnWidth = 28
                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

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

                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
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
                    .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 1).Value = Trim((ds.Tables(0).Rows(0).Item("TotalRecipients")))
                    .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 2) = "NO.OF INVOICE"
                    .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 2).Value = Trim((ds.Tables(0).Rows(0).Item("Totalinvoice")))
                    .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    .Cells(2, 4) = "TOTAL INVOICE VALUE "
                    .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                    .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(2, 11) = "TOTAL CESS"
                    .Cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                    .Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 2) = "INVOICE NO"
                    .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    .Cells(4, 3) = "INVOICE DATE"
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 4) = "INVOICE VALUE"
                    .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 5) = "PLACE OF SUPPLY"
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 6) = "REVERSE CHARGE"
                    .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 7) = "INVOICE TYPE"
                    .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 8) = "E-COMMERCE GSTIN"
                    .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 9) = "RATE"
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 10) = "TAXABLE VALUE"
                    .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 11) = "CESS AMOUNT"
                    .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Starts at the header row so the first increment puts the first bill on row
                    ' 5.
                    Dim i As Integer = 4
                    For Each rowB2C As DataRow In ds.Tables(1).Rows
                        i = i + 1
                        ' Lets the form process pending messages between the slow per-cell COM
                        ' writes, which also means user input can be handled while the loop runs.
                        Application.DoEvents()


                        ' Each detail row maps one row of table 1 to columns A to K in the same
                        ' order as the headers in row 4.
                        .Cells(i, 1).Value = rowB2C.Item("GSTNo")
                        .Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ' The invoice number goes in as text in a cell formatted as text. For
                        ' example, "0123" keeps its leading zero.
                        .Cells(i, 2).NumberFormat = "@"
                        .Cells(i, 2).Value = rowB2C.Item("Invoice_No").ToString
                        .Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        ' The cell is formatted as a day/month/year date before the value is
                        ' stored.
                        .Cells(i, 3).NumberFormat = "dd/MM/yyyy"
                        .Cells(i, 3).Value = (rowB2C.Item("Sales_Bill_Date"))
                        .Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ' Amounts are stored as two-decimal strings, and the cell is then given a
                        ' "0.00" number format.
                        .Cells(i, 4).Value = Format(Val(rowB2C.Item("Net_Amount")), "#0.00")
                        .Cells(i, 4).NumberFormat = "0.00"
                        .Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(i, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        ' Place of supply, reverse charge, invoice type and e-commerce GSTIN are
                        ' copied as they are, without formatting or alignment.
                        .Cells(i, 5).Value = (rowB2C.Item("PlaceofSupply"))
                        .Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 6).Value = (rowB2C.Item("ReverseCharge"))
                        .Cells(i, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 7).Value = (rowB2C.Item("Invoice_Type"))
                        .Cells(i, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 8).Value = (rowB2C.Item("E_Commerce_GSTIN"))
                        .Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' The rate column is filled from the GSTPer field.
                        .Cells(i, 9).Value = Format(Val(rowB2C.Item("GSTPer")), "#0.00")
                        .Cells(i, 9).NumberFormat = "0.00"
                        .Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        ' The running total below adds the formatted string, which VB converts
                        ' back to Double, so each row is rounded to two decimals before summing:
                        ' two rows of 1.006 add up to 2.02, not 2.012.
                        .Cells(i, 10).Value = Format(Val(rowB2C.Item("TaxableValue")), "#0.00")
                        .Cells(i, 10).NumberFormat = "0.00"
                        .Cells(i, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        '-------------------Total Tax Value -----------------
                        TotTaxval = TotTaxval + Format(Val(rowB2C.Item("TaxableValue")), "#0.00")
                        '---------------------------------------------------------------------
                        .Cells(i, 11).Value = Format(Val(rowB2C.Item("ExciseAmt")), "#0.00")
                        ' The cess column is filled from the ExciseAmt field, while the summary
                        ' cess in K3 comes from CessAmount in table 0.
                        .Cells(i, 11).NumberFormat = "0.00"
                        .Cells(i, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(i, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    Next

                    ' The taxable total goes into J2 and J3 only after the loop; with no detail
                    ' rows it is 0, and the summary-only branch leaves these cells empty.
                    .Cells(2, 10) = "TOTAL TAXABLE VAL"
                    .Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    .Cells(3, 10).NumberFormat = "0.00"
                    .Cells(3, 10).Value = TotTaxval
                End With


            End If
        Catch ex As Exception
            ' Only the message is shown, and whatever cells were written before the failure stay
            ' on the sheet.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
