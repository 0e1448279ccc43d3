' ExportDnur fills a worksheet with a DNUR(9B) summary and detail listing, using data fetched over
' HTTP from a host read from application settings. It builds a date-range and company filter,
' appends it to the request URL, and parses the JSON reply. The reply's "result1" and "result2"
' arrays become header and detail DataTables through JArrayToDataTable. Rows 1 to 4 hold the
' title, summary labels and values, and column headings, and detail rows follow from row 5. The
' total taxable value is summed while the detail rows are written and placed in row 3 after the
' loop.
Imports System.IO
Imports System.Data.SqlClient
Imports ADODB
Imports System.Web.Mail
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Xml
Imports System.Net
Imports System.Web.Script.Serialization
Imports System.Data.DataTable

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes straight into fixed cell positions of the worksheet passed in, so whatever those
    ''' cells already held is overwritten.
    ''' </summary>
    Private Sub ExportDnur(ByRef ws As Excel.Worksheet)
        ' Running sum of the detail rows' taxable values. It stays 0 when there are no detail
        ' rows, and cell (3,9) then shows 0.
        Dim dTot As Double = 0

        Try
            Dim Wherecndn, StrApi As String
            Wherecndn = ""
            Dim xmlDoc As New XmlDocument()
            Dim ws1 As New ELMEVEX.WovenServ.WovenService
            Dim sqlparam() As ELMEVEX.WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim tsqlparam As New ELMEVEX.WovenServ.SqlParameter
            Dim Api As String = "API"
            Dim ErrMsg, UrlString, GstinNo As String
            Dim ws2 As New ELMEVEX.WovenServ.WovenService
            Dim Len As Long
            Dim ws3 As ELMEVEX.WovenServ.WovenService
            Dim ErrMsg1, ErrMsg2, GstinNo1 As String
            Dim Len1, Len2 As Long
            Dim Response As Object
            Dim ResponseData As Object
            Dim JsonString As String

            ' Builds a filter fragment that compares CN.Mr_Date, converted with style 112 to
            ' yyyyMMdd text, against the two picker dates with an inclusive BETWEEN, and also
            ' matches the global company id. The comparison is textual, so both bounds must be in
            ' that same yyyyMMdd form.
            Wherecndn = " AND CONVERT(VARCHAR(10),CN.Mr_Date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and CN.Company_id=" & gblCompId

            Response = Nothing

            ' The base address is re-read from settings on every export and stored in Host, which
            ' is declared outside this method.
            Host = My.Settings.Host.ToString()
            ' The filter text, with its spaces, quotes and SQL keywords, is appended as-is as the
            ' last path segment of the GET URL.
            UrlString = Host & "/GetGSTR2AExportToCDNUR/" & Wherecndn
            ' Request is typed Object, so Method and GetResponse are bound late and resolved at
            ' run time.
            Dim Request As Object = CType(HttpWebRequest.Create(UrlString), HttpWebRequest)
            Request.Method = "GET"
            ' The Using blocks dispose the response and reader even when parsing or cell writing
            ' throws, and the exception then reaches the Catch below.
            Using Response_1 As WebResponse = Request.GetResponse
                Using sr = New StreamReader(Response_1.GetResponseStream())
                    ResponseData = sr.ReadToEnd()
                    ' The reply must be a JSON object at its top level: "result1" feeds the
                    ' summary cells and "result2" feeds one sheet row per element.
                    Dim jo = JObject.Parse(ResponseData)
                    Dim Data As JArray = jo("result1")
                    Dim Data1 As JArray = jo("result2")
                    Dim Dt As DataTable = JArrayToDataTable(Data)
                    Dim dts As DataTable = JArrayToDataTable(Data1)
                    Dt.TableName = "Header"
                    dts.TableName = "Detail"


                    ws.Columns("A:J").ColumnWidth = 28

                    With ws
                        ' UsedRange covers only cells that already held content or formatting
                        ' before this call, so the font and white fill apply to that earlier
                        ' region.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                        .Columns(1).ColumnWidth = 25
                        .Columns(2).ColumnWidth = 28
                        .Columns(3).ColumnWidth = 18
                        .Columns(4).ColumnWidth = 15
                        .Columns(5).ColumnWidth = 28
                        .Columns(6).ColumnWidth = 25
                        .Columns(7).ColumnWidth = 28
                        .Columns(8).ColumnWidth = 15
                        .Columns(9).ColumnWidth = 28
                        .Columns(10).ColumnWidth = 18

                        .Cells(1, 1) = "Summary For DNUR(9B)"
                        ' BorderAround leaves the line style at its default and draws a thin
                        ' border with colour index 48 and a grey RGB colour. The same call is
                        ' repeated for every label and data cell below.
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                        ' Row 2 holds the summary labels and row 4 the column headings, both in
                        ' white on steel blue. Row 3 holds the plain summary values.
                        .Range("A2:J2").Font.Size = 10
                        .Range("A2:J2").Font.Bold = True
                        .Range("A2:J2").Font.Name = "Times New Roman"
                        .Range("A2:J2").Font.Bold = True
                        .Range("A2:J2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A2:J2").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                        .Range("A3:J3").Font.Size = 11
                        .Range("A3:J3").Font.Bold = False
                        .Range("A3:J3").Font.Name = "Times New Roman"

                        .Range("A4:J4").Font.Size = 10
                        .Range("A4:J4").Font.Bold = True
                        .Range("A4:J4").Font.Name = "Times New Roman"
                        .Range("A4:J4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:J4").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.Black)

                        .Cells(2, 2) = "No. of Notes/Vouchers"
                        .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Reads Dt.Rows(0) with no row check. If the header table is empty, an
                        ' exception goes to the Catch and leaves the sheet with only the title and
                        ' earlier labels written.
                        .Cells(3, 2).Value = Trim(Dt.Rows(0)("TotalCdrinvoice"))
                        .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        .Cells(2, 6) = "Total Note Value"
                        .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Val takes the leading numeric part of the field and gives 0 when there
                        ' is none. Format then writes text with two decimals; for example, 1234.5
                        ' becomes "1234.50".
                        .Cells(3, 6).Value = Format(Val(Dt.Rows(0)("TotalValue")), "#0.00")
                        .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(2, 10) = "Total Cess"
                        .Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 10).Value = Format(Val(Dt.Rows(0)("CessAmount")), "#0.00")
                        .Cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(4, 1) = "UR Type"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Note Number"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "Note Date"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 4) = "Note Type"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 5) = "Place Of Supply"
                        .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 6) = "Note Value"
                        .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 7) = "Applicable % of Tax Rate"
                        .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 8) = "Rate"
                        .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 9) = "Taxable Value"
                        .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(4, 10) = "Cess Amount"
                        .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' The counter is increased before each write, so the first detail row
                        ' lands on row 5, just under the headings.
                        Dim iRowIndex As Integer = 4


                        For Each dtrow As DataRow In dts.Rows

                            iRowIndex += 1
                            ' Lets the form process pending window messages between rows, which
                            ' keeps the UI responsive during long COM writes but also lets other
                            ' UI events run mid-export.
                            Application.DoEvents()


                            ' Trim(Chr(34)) removes any double quotes left around values when they
                            ' are turned into strings.
                            .Cells(iRowIndex, 1).Value = dtrow.Item(("UrType")).ToString.Trim(Chr(34))
                            .Cells(iRowIndex, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            ' Assigned through Formula rather than Value, so Excel parses the text
                            ' the way typed input is parsed. For example, a note number that
                            ' begins with "=" would be evaluated as a formula.
                            .Cells(iRowIndex, 2).Formula = dtrow.Item(("Invoice_No")).ToString.Trim(Chr(34))
                            .Cells(iRowIndex, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(iRowIndex, 3).Value = dtrow.Item(("Mr_Date")).ToString.Trim(Chr(34))
                            .Cells(iRowIndex, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The date format takes effect only if Excel converts the written text
                            ' into a date value.
                            .Cells(iRowIndex, 3).NumberFormat = "dd-MMM-yy"

                            .Cells(iRowIndex, 4).Value = dtrow.Item(("DType")).ToString.Trim(Chr(34))
                            .Cells(iRowIndex, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(iRowIndex, 5).Value = dtrow.Item(("PlaceofSupply")).ToString.Trim(Chr(34))
                            .Cells(iRowIndex, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(iRowIndex, 6).Value = Format(Val(dtrow.Item(("Net_Amount"))), "#0.00")
                            .Cells(iRowIndex, 6).NumberFormat = "0.00"
                            .Cells(iRowIndex, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' Column 7, "Applicable % of Tax Rate", is left empty for every detail
                            ' row.
                            .Cells(iRowIndex, 8).Value = Format(Val(dtrow.Item(("GSTPer"))), "#0.00")
                            .Cells(iRowIndex, 8).NumberFormat = "0.00"
                            .Cells(iRowIndex, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(iRowIndex, 9).Value = Format(Val(dtrow.Item(("TaxableValue"))), "#0.00")
                            .Cells(iRowIndex, 9).NumberFormat = "0.00"
                            .Cells(iRowIndex, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Adds the two-decimal text from Format to a Double, so VB converts it
                            ' back to a number. Each value is therefore rounded before summing;
                            ' for example, 10.126 adds 10.13.
                            dTot += Format(Val(dtrow.Item(("TaxableValue"))), "#0.00")
                            .Cells(iRowIndex, 10).Value = Format(Val(dtrow.Item(("ExciseAmt"))), "#0.00")
                            .Cells(iRowIndex, 10).NumberFormat = "0.00"
                            .Cells(iRowIndex, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRowIndex, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        Next

                        ' The total is written only after the loop because it is known only once
                        ' every detail row has been added.
                        .Cells(2, 9) = "Total Taxable Value"
                        .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 9).NumberFormat = "0.00"
                        .Cells(3, 9).Value = dTot
                    End With
                End Using
            End Using

        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown, so the caller goes on as if the
            ' export had finished.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
End Namespace
