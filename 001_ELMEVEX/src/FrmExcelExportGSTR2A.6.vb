' Pulls the B2CS summary for the current company and the selected date range from an HTTP endpoint
' and writes it as a formatted sheet into the given Excel worksheet. The JSON array in the
' response is wrapped in an object, parsed, and turned into a DataTable by JArrayToDataTable. Row
' 1 holds the title, rows 2–3 the taxable and cess totals, row 4 the column headers, and data
' starts at row 5. Any exception is shown in a message box instead of being passed to the caller.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.IO
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form


#Region "Variables"
#End Region
#Region "Export b2cs"
    Private Sub Exportb2cs(ByRef ws As Excel.Worksheet)
        Try
            Dim RefNo As String = ""
            ' Running totals for the taxable value and cess, summed over every data row and
            ' written into row 3 once the loop ends.
            Dim TaxableValue As Double = 0
            Dim CessAmount As Double = 0

            Dim result As String
            Dim xmldoc As New System.Xml.XmlDocument
            Dim service As New WovenServ.WovenService

            Dim ds As New DataSet
            Dim param() As WovenServ.SqlParameter
            Dim fillparam As New WovenServ.SqlParameter
            Dim spname As String = "API"
            Dim fillstr As String = Nothing
            Dim username As String = Nothing
            Dim password As String = Nothing
            Dim fillService As New WovenServ.WovenService
            Dim response As String = Nothing
            ' Host is read from settings on every call, so a changed setting takes effect on the
            ' next export without reopening the form.
            Host = My.Settings.Host.ToString
            ' The path segments are the company id, then the from date and the to date, both
            ' formatted by DtToYMD, so the server filters by these inclusive bounds as sent.
            Dim httpurl As String = Host + "/GetGSTR2AExportToB2Cs/" & gblCompId & "/" + DtToYMD(DateTimePickerFromDate.Value) + "/" + DtToYMD(DateTimePickerToDate.Value)

            Dim httpreq As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(httpurl), System.Net.HttpWebRequest)
            httpreq.Method = "GET"


            ' GetResponse throws on a failed connection or an error status; the Catch then reports
            ' it and the worksheet is left untouched, because all writing happens inside this
            ' block.
            Using httpres As System.Net.WebResponse = httpreq.GetResponse
                Using reader = New System.IO.StreamReader(httpres.GetResponseStream)
                    result = reader.ReadToEnd

                    ' JObject.Parse needs a JSON object, so the returned array is wrapped as the
                    ' value of a "Table1" property and read back out on the next lines.
                    result = "{""Table1"":" + result + "}"
                    Dim jsonData As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(result)
                    Dim user = jsonData("Table1")
                    Dim UserDt As DataTable = JArrayToDataTable(user)

                    UserDt.TableName = "Header"

                    ' Columns A–G first get width 28, and then the With block overrides each of
                    ' columns 1–9 individually; for example, column A ends at 22.
                    ws.Columns("A:G").ColumnWidth = 28
                    With ws
                        .Columns(1).ColumnWidth = 22
                        .Columns(2).ColumnWidth = 20
                        .Columns(3).ColumnWidth = 20
                        .Columns(4).ColumnWidth = 24
                        .Columns(5).ColumnWidth = 24
                        .Columns(6).ColumnWidth = 20
                        .Columns(7).ColumnWidth = 24
                        .Columns(8).ColumnWidth = 24
                        .Columns(9).ColumnWidth = 24

                        ' UsedRange here covers only the cells already in use before this sheet's
                        ' content is written, so later cells keep the default font unless set
                        ' below.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = Drawing.ColorTranslator.ToWin32(Color.White)
                        .Cells(1, 1) = "Summary For B2CS(7)"
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = Drawing.ColorTranslator.ToOle(Color.White)


                        .Range("A2:G2").Font.Size = 10
                        .Range("A2:G2").Font.Bold = True
                        .Range("A2:G2").Font.Name = "Times New Roman"
                        .Range("A2:G2").Interior.Color = Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A2:G2").Font.Color = Drawing.ColorTranslator.ToOle(Color.White)

                        .Range("A3:G3").Font.Size = 11
                        .Range("A3:G3").Font.Bold = False
                        .Range("A3:G3").Font.Name = "Times New Roman"

                        .Range("A4:G4").Font.Size = 10
                        .Range("A4:G4").Font.Bold = True
                        .Range("A4:G4").Font.Name = "Times New Roman"
                        .Range("A4:G4").Interior.Color = Drawing.ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:G4").Font.Color = Drawing.ColorTranslator.ToOle(Color.Black)


                        .Cells(2, 5) = "Total Taxable Value"
                        .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 6) = "Total Cess"
                        .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 6).NumberFormat = "0.00"
                        .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(4, 1) = "Type"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Place Of Supply"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "Applicable % of Tax Rate"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 4) = "Rate"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 5) = "Taxable Value"
                        .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 6) = "Cess Amount"
                        .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 7) = "E-Commerce GSTIN"
                        .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' The row counter starts at the header row and is incremented before each
                        ' write, so the first data row is 5; an empty result leaves only the
                        ' headers and zero totals.
                        Dim iRow As Integer
                        iRow = 4

                        For Each row As DataRow In UserDt.Rows
                            iRow += 1
                            ' DoEvents keeps the form responsive during the many per-cell Excel
                            ' calls made for each row.
                            System.Windows.Forms.Application.DoEvents()
                            ' Every row gets the same fixed type value, since the endpoint returns
                            ' no type column.
                            .Cells(iRow, 1).Value = "OE"
                            .Cells(iRow, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            ' Trim removes any double quotes around the value as it arrives from
                            ' the JSON conversion.
                            .Cells(iRow, 2).Value = row("PlaceofSupply").ToString.Trim(""""c)
                            .Cells(iRow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 3).Value = ""
                            .Cells(iRow, 3).NumberFormat = "0.00"
                            .Cells(iRow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            ' Val reads the leading number and yields 0 for text that is not
                            ' numeric, so "18" becomes 18 and is written as "18.00".
                            .Cells(iRow, 4).Value = Format(Val(row("GSTPer")), "#0.00")
                            .Cells(iRow, 4).NumberFormat = "0.00"
                            .Cells(iRow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(iRow, 5).Value = Format(Val(row("TaxableValue")), "#0.00")
                            .Cells(iRow, 5).NumberFormat = "0.00"
                            .Cells(iRow, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(iRow, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' Each row is rounded to two decimals through Format before being
                            ' added, so rows of 100.456 and 50.004 give 100.46 + 50.00 = 150.46
                            ' rather than the unrounded sum.
                            TaxableValue += Format(Val(row("TaxableValue")), "#0.00")
                            CessAmount += Format(Val(row("CessAmount")), "#0.00")
                            .Cells(iRow, 6).Value = Format(Val(row("CessAmount")), "#0.00")
                            .Cells(iRow, 6).NumberFormat = "0.00"
                            .Cells(iRow, 7).Value = row("E_Commerce_GSTIN").ToString.Trim(""""c)

                        Next
                        ' The border around the "Total Taxable Value" header cell is drawn again
                        ' after the data rows are written.
                        .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 5).NumberFormat = "0.00"
                        ' The taxable total is written as a number with a 0.00 format, while the
                        ' cess total is written as the text produced by Format.
                        .Cells(3, 5).Value = TaxableValue
                        .Cells(3, 6).Value = Format(CessAmount, "#0.00")
                    End With
                End Using

            End Using
        Catch ex As Exception
            ' A failure partway through the loop leaves the rows written so far in the sheet.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class
End Namespace
