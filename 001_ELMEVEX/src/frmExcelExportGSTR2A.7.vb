' Fetches debit-note summary and detail data for the chosen date range and company from a web
' service, then lays it out on the worksheet passed in. ExportDnr builds a SQL filter fragment and
' appends it to the configured host URL. It sends a GET request, parses the JSON reply into a
' header table and a detail table with JArrayToDataTable, and then formats the sheet. The sheet
' gets a title in row 1, summary labels and values in rows 2–3, detail column headings in row 4,
' and one row per detail record from row 5 down. The taxable-value total is built up during the
' detail loop and written to the summary only after the loop ends. Any exception is shown in a
' message box and ends the export at that point.
Imports System.Net
Imports Excel = Microsoft.Office.Interop.Excel
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

#Region "Export to Excel DNR"
    ''' <summary>
    ''' Fills ws in place, so the caller must supply an open, writable interop worksheet. A failure
    ''' partway through leaves whatever cells were already written.
    ''' </summary>
    Private Sub ExportDnr(ByRef ws As Excel.Worksheet)

        ' Running sum of each detail row's taxable value, written to L3 after the loop. For
        ' example, rows of 100.50 and 200.25 leave 300.75.
        Dim TaxableValueCounter As Double = 0
        Dim tSql As String = ""
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim mySrv As New WovenServ.WovenService
            Dim param() As WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim par As New WovenServ.SqlParameter
            Dim ReqType = "API"
            Dim postData As String
            Dim svr As New WovenServ.WovenService


            ' Filter fragment sent to the service. It compares mr_date in SQL style 112 (yyyymmdd
            ' text) with DtToYMD of the two pickers, so both sides must share that form. BETWEEN
            ' includes both end dates. The company is taken from gblCompId.
            tSql = " AND CONVERT(VARCHAR(10),CN.mr_date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and CN.Company_id=" & gblCompId & ""

            Dim ServerCall = Nothing
            ' Host is a shared field set from application settings on each call, so the endpoint
            ' follows the current setting.
            Host = My.Settings.Host.ToString
            ' The whole filter fragment travels as the trailing part of the request path.
            Dim url As String = Host & "/GetGSTR2AExportToCDNR/" & tSql

            ' ServerCall is an untyped variable. It holds the request here and is later reused for
            ' the response text, so the calls on it are late-bound.
            ServerCall = DirectCast(WebRequest.Create(url), Net.HttpWebRequest)
            ServerCall.Method = "GET"

            ' GetResponse throws a WebException for an error status or a failed connection, which
            ' goes straight to the Catch and the message box.
            Using myWebResponse As WebResponse = ServerCall.GetResponse()
                Using myWebResponseStream As IO.StreamReader = New IO.StreamReader(myWebResponse.GetResponseStream())
                    ServerCall = myWebResponseStream.ReadToEnd()
                    ' JObject.Parse throws if the body is not a JSON object, which also ends the
                    ' export through the Catch.
                    Dim res = Newtonsoft.Json.Linq.JObject.Parse(ServerCall)

                    ' result1 carries the summary row and result2 the per-note detail rows.
                    Dim array As Newtonsoft.Json.Linq.JArray = res("result1")
                    Dim ArrayDtl As Newtonsoft.Json.Linq.JArray = res("result2")

                    Dim dt As DataTable = JArrayToDataTable(array)
                    Dim dtDtl As DataTable = JArrayToDataTable(ArrayDtl)

                    dt.TableName = "Header"
                    dtDtl.TableName = "Detail"

                    ' Gives A through O a width of 28 first. Columns 1–13 are then set one by one
                    ' below, so N and O keep 28.
                    ws.Columns("A:O").ColumnWidth = 28
                    With ws
                        ' UsedRange covers only the cells already in use before anything is
                        ' written, so cells written later get their fonts from the explicit range
                        ' settings below.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                        .Columns(1).ColumnWidth = 28
                        .Columns(2).ColumnWidth = 15
                        .Columns(3).ColumnWidth = 18
                        .Columns(4).ColumnWidth = 28
                        .Columns(5).ColumnWidth = 18
                        .Columns(6).ColumnWidth = 28
                        .Columns(7).ColumnWidth = 15

                        .Columns(8).ColumnWidth = 28
                        .Columns(9).ColumnWidth = 28
                        .Columns(10).ColumnWidth = 28
                        .Columns(11).ColumnWidth = 28
                        .Columns(12).ColumnWidth = 28
                        .Columns(13).ColumnWidth = 28

                        '----------------------Header Details----------------------
                        .Cells(1, 1) = "Summary For DNR(9B)"
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)

                        ' The heading rows 2 and 4 are styled through column M, matching the 13
                        ' output columns. The value row 3 is styled only through L.
                        .Range("A2:M2").Font.Size = 10
                        .Range("A2:M2").Font.Bold = True
                        .Range("A2:M2").Font.Name = "Times New Roman"
                        .Range("A2:M2").Font.Bold = True
                        .Range("A2:M2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A2:M2").Font.Color = ColorTranslator.ToOle(Color.White)

                        .Range("A3:L3").Font.Size = 11
                        .Range("A3:L3").Font.Bold = False
                        .Range("A3:L3").Font.Name = "Times New Roman"


                        .Range("A4:M4").Font.Size = 10
                        .Range("A4:M4").Font.Bold = True
                        .Range("A4:M4").Font.Name = "Times New Roman"
                        .Range("A4:M4").Font.Bold = True
                        .Range("A4:M4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:M4").Font.Color = ColorTranslator.ToOle(Color.Black)

                        .Cells(2, 1) = "No. of Recipients"
                        .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Reads row 0 of the header table, so at least one summary row must come
                        ' back. An empty result1 throws here and stops the export after the title.
                        .Cells(3, 1).Value = Trim(dt.Rows(0).Item("TotalRecipients"))
                        .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        ' Each summary value sits above its matching detail column: notes count
                        ' over C, note value over I, taxable total over L, cess over M.
                        .Cells(2, 3) = "No. of Notes"
                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 3).Value = Trim(dt.Rows(0).Item("TotalDdrinvoice"))
                        .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 9) = "Total Note Value"
                        .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 9).Value = Trim(dt.Rows(0).Item("TotalValue"))
                        .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(2, 13) = "Total Cess"
                        .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Val takes the leading number and Format turns it into two-decimal text,
                        ' so 12.5 becomes "12.50".
                        .Cells(3, 13).Value = Format(Val(dt.Rows(0).Item("CessAmount")), "#0.00")
                        .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        '----------------------Detail Section-------------------------
                        Dim iRow As Integer = 4

                        .Cells(4, 1) = "GSTIN/UIN of Recipient"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Receiver Name"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "Note Number"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(4, 4) = "Note Date"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 5) = "Note Type"
                        .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 6) = "Place Of Supply"
                        .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 7) = "Reverse Charge"
                        .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 8) = "Note Supply Type"
                        .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 9) = "Note Value"
                        .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 10) = "Applicable % of Tax Rate"
                        .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 11) = "Rate"
                        .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 12) = "Taxable Value"
                        .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 13) = "Cess Amount"
                        .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' DoEvents lets the form keep handling messages during the slow
                        ' cell-by-cell writes. This also means other form events can run
                        ' mid-export.
                        For Each dr As DataRow In dtDtl.Rows
                            iRow = iRow + 1
                            Application.DoEvents()

                            '----------------------Detail Section-------------------------

                            .Cells(iRow, 1).Value = dr("GSTNo").ToString.Trim(""""c)
                            .Cells(iRow, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(iRow, 2).Value = dr("Customer_Name").ToString.Trim(""""c)
                            .Cells(iRow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The note number is assigned through Formula. Text beginning with "="
                            ' is evaluated by Excel, and any other text is stored as a constant.
                            .Cells(iRow, 3).Formula = dr("Invoice_No").ToString.Trim(""""c)
                            .Cells(iRow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(iRow, 4).Value = dr("Mr_Date").ToString.Trim(""""c)
                            .Cells(iRow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The date format takes effect only when Excel recognises the written
                            ' text as a date. Otherwise the cell stays text.
                            .Cells(iRow, 4).NumberFormat = "dd-MMM-yy"
                            .Cells(iRow, 5).Value = dr("DType").ToString.Trim(""""c)
                            .Cells(iRow, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 6).Value = dr("PlaceofSupply").ToString.Trim(""""c)
                            .Cells(iRow, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' Reverse charge is written as a fixed "N" for every row rather than
                            ' taken from the data.
                            .Cells(iRow, 7).Value = "N"
                            .Cells(iRow, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            .Cells(iRow, 8).Value = dr("Invoice_Type").ToString.Trim(""""c)
                            .Cells(iRow, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' Format hands Excel text such as "1234.50", and NumberFormat keeps
                            ' two decimals on display. Column 10 is never filled.
                            .Cells(iRow, 9).Value = Format(Val(dr("Net_Amount")), "#0.00")
                            .Cells(iRow, 9).NumberFormat = "0.00"
                            .Cells(iRow, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(iRow, 11).Value = Format(Val(dr("GSTPer")), "#0.00")
                            .Cells(iRow, 11).NumberFormat = "0.00"
                            .Cells(iRow, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(iRow, 12).Value = Format(Val(dr("TaxableValue")), "#0.00")
                            .Cells(iRow, 12).NumberFormat = "0.00"
                            .Cells(iRow, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' The two-decimal text is converted back to a number before it is
                            ' added, so each term is rounded first. For example, 100.456 adds
                            ' 100.46.
                            TaxableValueCounter = TaxableValueCounter + Format(Val(dr("TaxableValue")), "#0.00")
                            ' The cess column is filled from the ExciseAmt field.
                            .Cells(iRow, 13).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                            .Cells(iRow, 13).NumberFormat = "0.00"
                            .Cells(iRow, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        Next
                        ' The total label and value are written only after the loop, when the sum
                        ' is complete. With no detail rows the total is 0.
                        .Cells(2, 12) = "Total Taxable Value"
                        .Cells(2, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(3, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 12).NumberFormat = "0.00"
                        .Cells(3, 12).Value = TaxableValueCounter


                    End With
                End Using
            End Using


        Catch ex As Exception
            ' The error is only shown, not rethrown, so the caller carries on as though the export
            ' had finished.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region
End Class
End Namespace
