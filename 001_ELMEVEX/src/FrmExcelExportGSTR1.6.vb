' Fills an Excel worksheet with a CDNR credit/debit note summary and detail for the date range
' picked on the form. It builds a SQL-style filter clause from the two date pickers and the
' company id, then sends it in the path of a GET request to the host from the application
' settings. The JSON reply holds two arrays: result1 becomes a one-row totals table and result2
' becomes one row per note, both through JArrayToDataTable. Rows 1–3 of the sheet get the title
' and totals, row 4 the column captions, and rows 5 onward the notes. The summed taxable value is
' written last.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json.Linq

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes into the worksheet the caller passes in, starting at A1, and overwrites any cells
    ''' already there in A1:M of the rows it reaches. Every failure, whether network, JSON or Excel,
    ''' ends in the message box at the bottom, and the sheet keeps whatever was written up to that
    ''' point.
    ''' </summary>
    Private Sub Exportcdnr(ByRef ws As Excel.Worksheet)
        ' Running total of the per-row taxable values after each is rounded to two decimals. It
        ' only reaches the sheet (L3) after the loop has finished.
        Dim TotalTaxableValue As Double = 0
        Dim sGSTNo As String
        Dim xd As Xml.XmlDocument
        Dim wsl As WovenServ.WovenService
        Dim ssql() As WovenServ.SqlParameter
        Dim dsl As DataSet
        Dim ParaReport As WovenServ.SqlParameter

        Try

            sGSTNo = ""
            xd = New Xml.XmlDocument
            wsl = New WovenServ.WovenService
            dsl = New DataSet
            ParaReport = New WovenServ.SqlParameter

            Dim sprocName As String = "API"

            Dim para As String

            Dim pValue As String = Nothing

            Dim ws1 As New WovenServ.WovenService

            ' Style 112 turns Return_date into an eight-character yyyymmdd string, so BETWEEN
            ' compares text and includes both ends. The comparison only follows date order if
            ' DtToYMD returns the same digit layout.
            para = " AND CONVERT(VARCHAR(10),CN.Return_date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and CN.Company_id=" & gblCompId & ""

            Dim paramValue As Object = Nothing

            ' Host is read again from settings on every call, so a changed setting takes effect on
            ' the next export.
            Host = My.Settings.Host.ToString()

            ' The filter clause is appended unchanged as the last path segment of the URL.
            Dim Address As String = Host & "/GetExportToCDNR/" & para


            ' Create returns a WebRequest, which is narrowed implicitly to HttpWebRequest here.
            ' GetResponse throws a WebException on an error status, and that goes to the Catch.
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(Address)
            Request.Method = "GET"


            ' The Using blocks dispose the response and the reader even when parsing or Excel
            ' calls throw partway through.
            Using Response As WebResponse = Request.GetResponse()

                Using Raw As StreamReader = New StreamReader(Response.GetResponseStream())

                    paramValue = Raw.ReadToEnd
                    ' Parse throws on a body that is not a JSON object. The sheet is still
                    ' untouched at that point, because formatting starts only after both tables
                    ' exist.
                    Dim res As JObject = JObject.Parse(paramValue)
                    Dim result1 As JArray = CType(res("result1"), JArray)
                    Dim result2 As JArray = CType(res("result2"), JArray)

                    ' Header is read only at row 0 for the totals, while Detail drives the
                    ' per-note loop.
                    Dim modifiedTableData As DataTable = JArrayToDataTable(result1)
                    Dim dt As DataTable = JArrayToDataTable(result2)
                    modifiedTableData.TableName = "Header"
                    dt.TableName = "Detail"

                    ' Sets a base width for A:O. Columns 1–13 are then given individual widths, so
                    ' only N and O keep the value 28 from this line.
                    ws.Columns("A:O").ColumnWidth = 28

                    With ws
                        ' UsedRange here covers only what the sheet already held before this
                        ' method wrote anything.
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

                        ' Layout: row 1 is the title, row 2 holds the summary captions, row 3 the
                        ' summary values, and row 4 the detail captions. Detail rows start at row
                        ' 5.
                        .Cells(1, 1) = "Summary For CDNR(9B)"
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        .Range("A2:M2").Font.Size = 10
                        .Range("A2:M2").Font.Bold = True
                        .Range("A2:M2").Font.Name = "Times New Roman"
                        .Range("A2:M2").Font.Bold = True
                        .Range("A2:M2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A2:M2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        .Range("A3:L3").Font.Size = 11
                        .Range("A3:L3").Font.Bold = False
                        .Range("A3:L3").Font.Name = "Times New Roman"

                        .Range("A4:M4").Font.Size = 10
                        .Range("A4:M4").Font.Bold = True
                        .Range("A4:M4").Font.Name = "Times New Roman"
                        .Range("A4:M4").Font.Bold = True

                        .Range("A4:M4").Interior.Color = Drawing.ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:M4").Font.Color = Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

                        .Cells(2, 1) = "No. of Recipients"
                        .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' Rows(0) needs at least one header row. An empty result1 throws here,
                        ' leaving only the title and the formatting on the sheet.
                        .Cells(3, 1).Value = Trim(modifiedTableData.Rows(0)("TotalRecipients"))
                        .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 3) = "No. of Notes"
                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(3, 3).Value = Trim(modifiedTableData.Rows(0)("TotalCdrinvoice"))
                        .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 9) = "Total Note Value"
                        .Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(3, 9).Value = Trim(modifiedTableData.Rows(0)("Totalinvoice"))
                        .Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 13) = "Total Cess"
                        .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' Val reads the leading numeric part and gives 0 for text that is not a
                        ' number. Format then makes a two-decimal string, for example 12.5 becomes
                        ' "12.50".
                        .Cells(3, 13).Value = Format(Val(modifiedTableData.Rows(0)("CessAmount")), "#0.00")
                        .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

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

                        ' r starts at the caption row, so the first increment places the first
                        ' note on row 5. Note n lands on row n+4.
                        Dim r As Integer = 4
                        For Each drow As DataRow In dt.Rows

                            r += 1

                            ' Lets the form repaint and handle queued events between rows of a
                            ' long export. This also means UI handlers can run while the sheet is
                            ' half written.
                            System.Windows.Forms.Application.DoEvents()
                            ' Trim with '"' removes only leading and trailing double-quote
                            ' characters, not quotes inside the text.
                            .Cells(r, 1).Value = drow("GSTNo").ToString.Trim(""""c)
                            .Cells(r, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(r, 2).Value = drow("Customer_Name").ToString.Trim(""""c)
                            .Cells(r, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            ' Assigned through Formula rather than Value, so a note number that
                            ' begins with "=" would be evaluated by Excel as a formula.
                            .Cells(r, 3).Formula = drow("Invoice_No").ToString.Trim(""""c)
                            .Cells(r, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft


                            .Cells(r, 4).Value = drow("Return_date").ToString.Trim(""""c)
                            .Cells(r, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                            ' The dd-MMM-yy format only affects display if Excel has stored the
                            ' text as a date; a cell left as text keeps the string as received.
                            .Cells(r, 4).NumberFormat = "dd-MMM-yy"
                            .Cells(r, 5).Value = drow("DType").ToString.Trim(""""c)
                            .Cells(r, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(r, 6).Value = drow("PlaceofSupply").ToString.Trim(""""c)
                            .Cells(r, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            ' Reverse Charge is written as "N" for every note, whatever the data
                            ' holds.
                            .Cells(r, 7).Value = "N"
                            .Cells(r, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(r, 8).Value = drow("Invoice_Type").ToString.Trim(""""c)
                            .Cells(r, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(r, 9).Value = Format(Val(drow("Net_Amount")), "#0.00")
                            .Cells(r, 9).NumberFormat = "0.00"
                            .Cells(r, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' Column 10 (Applicable % of Tax Rate) is left blank for each row; the
                            ' GST percentage goes into Rate.
                            .Cells(r, 11).Value = Format(Val(drow("GSTPer")), "#0.00")
                            .Cells(r, 11).NumberFormat = "0.00"
                            .Cells(r, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(r, 12).Value = Format(Val(drow("TaxableValue")), "#0.00")
                            .Cells(r, 12).NumberFormat = "0.00"
                            .Cells(r, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' Format gives a string, which is converted back to Double for the
                            ' addition, so each row adds its rounded value. Example: two rows of
                            ' 100.456 each add 100.46, giving 200.92 rather than 200.912.
                            TotalTaxableValue += Format(Val(drow("TaxableValue")), "#0.00")

                            ' The Cess Amount column is filled from the ExciseAmt field of the
                            ' detail row.
                            .Cells(r, 13).Value = Format(Val(drow("ExciseAmt")), "#0.00")
                            .Cells(r, 13).NumberFormat = "0.00"
                            .Cells(r, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(r, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        Next

                        ' Written after the loop so the total covers every detail row. With no
                        ' detail rows, L3 shows 0.00.
                        .Cells(2, 12) = "Total Taxable Value"
                        .Cells(2, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(3, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 12).NumberFormat = "0.00"
                        ' Unlike the per-row cells, this value is assigned as a Double, not a
                        ' formatted string.
                        .Cells(3, 12).Value = TotalTaxableValue

                    End With

                End Using
            End Using
        Catch ex As Exception
            ' Only the exception text is shown. Nothing is rethrown, so the caller carries on as
            ' if the export had finished.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
