' Writes a GSTR-1 B2B summary and an invoice-level detail listing into an Excel worksheet from
' JSON fetched over HTTP. Exportb2b builds a date-range and company filter, appends it to the
' configured host URL and issues a GET request. It turns the response's result1 and result2 arrays
' into DataTables through JArrayToDataTable. The first result1 row fills the summary cells in row
' 3. Each result2 row becomes one detail row from row 5 down, while a running taxable-value sum is
' written to L3 after the loop. Any exception is shown in a message box instead of reaching the
' caller.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.IO
Imports System.Data
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO.Compression
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the caller's worksheet in place. Row 1 holds the title, row 2 the summary labels, row
    ''' 3 the summary values, row 4 the column headings and rows 5 onward one invoice line each.
    ''' </summary>
    Private Sub Exportb2b(ByRef ws As Excel.Worksheet)
        ' Declared outside the Try. It is written to L3 only after every detail row is placed, so
        ' a failure mid-loop leaves L3 empty.
        Dim totalvalue As Double = 0.0
        Try
            Dim bssearchstring As String
            Dim objserv As New WovenServ.WovenService
            Dim Dsbss As New DataSet
            Dim prmsales() As WovenServ.SqlParameter
            Dim pstrend As New WovenServ.SqlParameter
            Dim strarea As String = "API"
            Dim geturl As String
            Dim txtstr As String = Nothing
            Dim objservbase64 As New WovenServ.WovenService
            Dim reversecharge As String

            ' The fragment starts with " And" and compares style-112 dates, which are eight-digit
            ' yyyymmdd text. The comparison is textual, so it orders correctly only if DtToYMD
            ' yields that same form; BETWEEN includes both end dates.
            bssearchstring = "" &
                " And CONVERT(VARCHAR(10),SBH.sALES_BILL_DATE,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and Sbh.Company_id=" & gblCompId & ""

            Dim data As Object = Nothing
            ' Host is a class member set here from application settings before the URL is built.
            Host = My.Settings.Host.ToString()
            Dim packdata As String
            ' The filter text is appended as-is after /GetExportB2b/, so the server receives it as
            ' part of the request path.
            geturl = Host + ("/GetExportB2b/") + bssearchstring
            Dim request = DirectCast(WebRequest.Create(geturl), HttpWebRequest)
            request.Method = "GET"

            ' GetResponse throws a WebException on a failed request or an error status. That
            ' exception lands in the Catch below before anything is written to the sheet.
            Using response As WebResponse = request.GetResponse()

                Using stream As New StreamReader(response.GetResponseStream())

                    data = stream.ReadToEnd()
                    ' The body must be a JSON object. If result1 or result2 is absent, the indexer
                    ' yields Nothing and JArrayToDataTable fails on jArray.Count.
                    Dim parsedContent As JObject = JObject.Parse(data)
                    Dim resultArray1 As JArray = parsedContent("result1")
                    Dim resultArray2 As JArray = parsedContent("result2")

                    ' Load DataTables from JArrays
                    Dim dataTable As DataTable = JArrayToDataTable(resultArray1)
                    Dim dataTable1 As DataTable = JArrayToDataTable(resultArray2)
                    dataTable.TableName = "Header"
                    dataTable1.TableName = "Detail"
                    ' Set the width of the columns A to M to 28
                    ws.Columns("A" & ":" & "M").ColumnWidth = 28
                    With ws
                        ' UsedRange is read before this method writes any cells, so the font and
                        ' white fill reach only content already on the sheet.
                        .UsedRange.Font.Name = "Times New Roman" ' font type to whole sheet
                        .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                        ' These per-column widths replace the blanket width of 28 set just above
                        ' for columns C, F and G, which become 18, 15 and 15.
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
                        ' The thin grey box repeated on every labelled cell passes both a
                        ' ColorIndex of 48 and an explicit RGB colour.
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' give colour for cell 'A1'
                        .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        ' Font colour for cell A1
                        .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)
                        ' give colour for cells 'A2:M2'

                        .Range("A2:M2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        ' Font colour for cells A2:M2
                        .Range("A2:M2").Font.Color = ColorTranslator.ToOle(Color.White)
                        ' Font Size
                        .Range("A2:M2").Font.Size = 10
                        '// Make Bold Text
                        .Range("A2:M2").Font.Bold = True
                        '// To Change Font Type In Selected Range
                        .Range("A2:M2").Font.Name = "Times New Roman"
                        ' Font Size
                        .Range("A3:M3").Font.Size = 11
                        .Range("A3:M3").Font.Bold = False
                        '// To Change Font Type In Selected Range
                        .Range("A3:M3").Font.Name = "Times New Roman"

                        ' Row 4 carries the column headings, styled bold black on light salmon to
                        ' set them apart from the blue summary rows.
                        .Range("A4:M4").Font.Size = 10
                        .Range("A4:M4").Font.Bold = True
                        .Range("A4:M4").Font.Name = "Times New Roman"
                        .Range("A4:M4").Font.Color = ColorTranslator.ToOle(Color.Black)
                        .Range("A4:M4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                        .Cells(2, 1) = "No.of Recipients"
                        .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Summary values come only from the first result1 row. If result1 was
                        ' empty, the table has no columns and Rows(0) throws, leaving the sheet
                        ' with only the styling done so far.
                        .Cells(3, 1).Value = Trim(dataTable.Rows(0).Item("TotalRecipients"))
                        .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 3) = "No. of Invoices"
                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 3).Value = Trim(dataTable.Rows(0).Item("Totalinvoice"))
                        .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter


                        .Cells(2, 5) = "Total Invoice Value "
                        .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Val reads only the leading numeric part, so "1234.5" becomes "1234.50"
                        ' while "1,234.50" stops at the comma and gives "1.00". Non-numeric text
                        ' gives "0.00".
                        .Cells(3, 5).Value = Format(Val(dataTable.Rows(0).Item("TotalValue")), "#0.00")
                        .Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(2, 13) = "Total Cess"
                        .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 13).Value = Format(Val(dataTable.Rows(0).Item("CessAmount")), "#0.00")
                        .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(4, 1) = "GSTIN/UIN of Recipient"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Receiver Name"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        .Cells(4, 3) = "Invoice Number"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        .Cells(4, 4) = "Invoice date"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 5) = "Invoice Value"
                        .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 6) = "Place Of Supply"
                        .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 7) = "Reverse Charge"
                        .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 8) = "Applicable % of Tax Rate"
                        .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 9) = "Invoice Type"
                        .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 10) = "E-Commerce GSTIN"
                        .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 11) = "Rate"
                        .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 12) = "Taxable Value"
                        .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 13) = "Cess Amount"
                        .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' Starts at the heading row and is incremented before each write, so the
                        ' first invoice lands in row 5.
                        Dim descount As Integer = 4
                        For Each dr1 As DataRow In dataTable1.Rows
                            descount = descount + 1
                            ' Lets the form process pending messages between the many COM calls
                            ' per row, so the UI stays responsive during long exports.
                            Application.DoEvents()
                            ' Strips any double-quote characters at either end of the text before
                            ' it is stored.
                            .Cells(descount, 1).Value = dr1.Item("GSTNo").ToString.Trim(Chr(34))
                            .Cells(descount, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(descount, 2).Value = dr1.Item("Receiver_Name").ToString.Trim(Chr(34))
                            .Cells(descount, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' Assigned through Formula rather than Value. Text beginning with "="
                            ' is therefore evaluated by Excel; other invoice numbers are entered
                            ' as if typed.
                            .Cells(descount, 3).Formula = dr1.Item("Invoice_No").ToString.Trim(Chr(34))
                            .Cells(descount, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            .Cells(descount, 4).Value = Trim(dr1.Item("Sales_Bill_Date")).ToString.Trim(Chr(34))
                            .Cells(descount, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' This date format has an effect only when Excel has parsed the
                            ' assigned text as a date; unparsed text stays as typed.
                            .Cells(descount, 4).NumberFormat = "dd-mmm-yy"
                            .Cells(descount, 5).Value = Format(Val(dr1.Item("Net_Amount")), "#0.00")
                            .Cells(descount, 5).NumberFormat = "0.00"
                            .Cells(descount, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(descount, 6).Value = Trim(dr1.Item("PlaceofSupply")).ToString.Trim(Chr(34))
                            .Cells(descount, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 7).Value = dr1.Item("ReverseCharge").ToString.Trim(Chr(34))
                            .Cells(descount, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' The applicable-tax-rate column is always written blank.
                            .Cells(descount, 8).Value = ""
                            .Cells(descount, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 9).Value = dr1.Item("Invoice_Type").ToString.Trim(Chr(34))
                            .Cells(descount, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 10).Value = dr1.Item("E_Commerce_GSTIN").ToString.Trim(Chr(34))
                            ' Text format is applied after the value is stored, so a value Excel
                            ' already took as a number stays numeric.
                            .Cells(descount, 10).NumberFormat = "@"
                            .Cells(descount, 11).Value = Format(Val(dr1.Item("GSTPer")), "#0.00")
                            .Cells(descount, 11).NumberFormat = "0.00"
                            .Cells(descount, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(descount, 12).Value = Format(Val(dr1.Item("TaxableValue")), "#0.00")
                            .Cells(descount, 12).NumberFormat = "0.00"
                            .Cells(descount, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Each row's taxable value is rounded to two decimals as text and
                            ' converted back before summing. For example, 100.456 adds 100.46, so
                            ' the total is a sum of rounded amounts.
                            totalvalue += Format(Val(dr1.Item("TaxableValue")), "#0.00")
                            ' The Cess Amount column is filled from the ExciseAmt field of each
                            ' detail row.
                            .Cells(descount, 13).Value = Format(Val(dr1.Item("ExciseAmt")), "#0.00")
                            .Cells(descount, 13).NumberFormat = "0.00"
                            .Cells(descount, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(descount, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        Next
                        ' Filled after the loop because it depends on the accumulated total. It is
                        ' stored as a Double, unlike the other summary values, which are formatted
                        ' text.
                        .Cells(2, 12) = "Total Taxable Value"
                        .Cells(2, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 12).NumberFormat = "0.00"
                        .Cells(3, 12).Value = totalvalue
                    End With
                End Using
            End Using
        Catch ex As Exception
            ' Only the message is shown. The caller gets no failure signal, and the worksheet
            ' keeps whatever was written before the error.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One row per object of the array, one text column per property of its first object.
    ''' </summary>
    Private Function JArrayToDataTable(jArray As JArray) As DataTable
        Dim dt As New DataTable
        ' An empty array returns a table with no columns and no rows, which callers must handle
        ' before indexing Rows(0).
        If jArray.Count > 0 Then
            For Each prop As JProperty In jArray(0).Children(Of JProperty)()
                dt.Columns.Add(prop.Name)
            Next
            ' Each element must be a JSON object, because the loop variable's type forces a cast
            ' and any other token throws.
            For Each obj As JObject In jArray
                Dim row As DataRow = dt.NewRow()
                For Each prop As JProperty In obj.Children(Of JProperty)()
                    ' A property that was not on the first object has no column, so this
                    ' assignment throws. A column missing from a later object stays DBNull. Nested
                    ' objects and arrays are stored as their JSON text.
                    row(prop.Name) = prop.Value.ToString()
                Next
                dt.Rows.Add(row)
            Next
        End If
        Return dt
    End Function

End Class
End Namespace
