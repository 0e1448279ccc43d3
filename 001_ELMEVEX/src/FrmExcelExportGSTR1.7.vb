' Fills one Excel worksheet with a summary of credit and debit notes for unregistered recipients
' (the CDNUR section) for the date range chosen on the form. It turns the two date pickers and the
' company id into a filter clause and appends it to a service URL built from the configured host.
' It then sends a GET request and parses the JSON reply into two tables. "result1" supplies the
' totals from its first row, and "result2" supplies one row per note. The sheet gets title, label
' and heading rows 1 to 4, a note per row from row 5, and last a taxable-value total summed during
' the loop.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports Microsoft.Office.Interop.Excel
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web
Imports System.Web.UI.HtmlControls
Imports System.Math
Imports System.Linq.Expressions
Imports System.Xml
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Newtonsoft.Json.Linq

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

#Region "CDNUR"
    ''' <summary>
    ''' Writes into the worksheet the caller passes in. Rows 1 to 4 are a fixed layout and note rows
    ''' start at row 5, so a change to the header layout must also move the start of intRow.
    ''' </summary>
    Private Sub ExportCDNUR(ByRef ws As Excel.Worksheet)
        ' Running sum of the detail rows' taxable values. It is written to I3 only after the loop,
        ' so it stays 0 when result2 has no rows.
        Dim totTaxableVal As Double = 0.0
        Try
            Dim Where As String = "", FromDate As String
            Dim xmlDoc As New XmlDocument()
            Dim WovenService As New WovenServ.WovenService
            Dim aParamArray() As WovenServ.SqlParameter
            Dim ds As New DataSet
            Dim args As WovenServ.SqlParameter = New WovenServ.SqlParameter
            Dim provider As String = "API"
            Dim token As String
            Dim cmd As String, str As String
            Dim authToken As String = token
            Dim cn As New WovenServ.WovenService
            Dim name As String, Reccount As Long
            Dim TextBoxPath As String, TextBoxFileName As String, recLedName As Long
            ' Return dates are compared as yyyymmdd text (CONVERT style 112), so both picker
            ' values go through DtToYMD into the same shape. BETWEEN includes both end days.
            Where = " AND CONVERT(VARCHAR(10),CN.Return_date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and CN.Company_id=" & gblCompId
            Dim returnData As Object = token
            Host = My.Settings.Host.ToString()
            ' The filter clause travels as the last segment of the URL path, after the host from
            ' My.Settings. The service side decides how it is applied.
            cmd = Host & "/GetExportToCDNUR/" & Where

            Dim request As Object = CType(WebRequest.Create(cmd), HttpWebRequest)
            request.Method = "GET"

            ' The Using blocks close the reader and the response even when parsing or sheet
            ' writing throws, before control reaches the Catch.
            Using response As WebResponse = request.GetResponse()
                Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                    Dim returnString As Object = reader.ReadToEnd()
                    ' JObject.Parse throws if the body is not a JSON object, and that is reported
                    ' by the Catch below.
                    Dim jsonObject As JObject = JObject.Parse(returnString)
                    ' Only the first row of result1 is read further down. If result1 is empty,
                    ' Rows(0) throws after the title row is already written.
                    Dim Header As JArray = DirectCast(jsonObject.Item("result1"), JArray)
                    Dim Detail As JArray = DirectCast(jsonObject.Item("result2"), JArray)
                    ' The column names read below (TotalCdrinvoice, TotalValue, CessAmount, and
                    ' UrType through ExciseAmt) must exist in the converted tables, or the lookup
                    ' throws.
                    Dim header1 As DataTable = JArrayToDataTable(Header)
                    Dim detail1 As DataTable = JArrayToDataTable(Detail)
                    header1.TableName = "Header"
                    detail1.TableName = "Detail"

                    ' Sets a common width for A:J first, then overrides each column's width one by
                    ' one.
                    ws.Columns("A:J").ColumnWidth = 28
                    With ws
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)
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
                        .Cells(1, 1) = "Summary For CDNUR(9B)"
                        'Drawing box around title
                        .Cells(1, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                        ' Row 2 holds the total labels, row 3 their values and row 4 the column
                        ' headings. Fonts and fills are set on whole rows before text is written,
                        ' so the later cells take that styling.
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
                        .Cells(2, 2).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' The note count is written as trimmed text, while the money totals beside
                        ' it are formatted to two decimals.
                        .Cells(3, 2).Value = Trim(CStr(header1.Rows(0)("TotalCdrinvoice")))
                        .Cells(3, 2).HorizontalAlignment = XlHAlign.xlHAlignCenter

                        .Cells(2, 6) = "Total Note Value"
                        .Cells(2, 6).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Val reads the leading numeric part of the text and gives 0 when there is
                        ' none. Format then fixes two decimals, so 1234.5 becomes "1234.50".
                        .Cells(3, 6).Value = Format(Val(header1.Rows(0)("TotalValue")), "#0.00")
                        .Cells(3, 6).HorizontalAlignment = XlHAlign.xlHAlignRight

                        .Cells(2, 10) = "Total Cess"
                        .Cells(2, 10).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 10).Value = Format(Val(header1.Rows(0)("CessAmount")), "#0.00")
                        .Cells(3, 10).HorizontalAlignment = XlHAlign.xlHAlignRight

                        .Cells(4, 1) = "UR Type"
                        .Cells(4, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Note Number"
                        .Cells(4, 2).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "Note Date"
                        .Cells(4, 3).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 4) = "Note Type"
                        .Cells(4, 4).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 5) = "Place Of Supply"
                        .Cells(4, 5).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 6) = "Note Value"
                        .Cells(4, 6).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 7) = "Applicable % of Tax Rate"
                        .Cells(4, 7).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 8) = "Rate"
                        .Cells(4, 8).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 9) = "Taxable Value"
                        .Cells(4, 9).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 10) = "Cess Amount"
                        .Cells(4, 10).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Starting at the heading row means the first increment places the first
                        ' note on row 5.
                        Dim intRow As Integer = 4
                        For Each dr As DataRow In detail1.Rows
                            intRow += 1
                            ' Lets the form process its pending messages between rows, so a long
                            ' export does not freeze the window.
                            System.Windows.Forms.Application.DoEvents()
                            ' Trim with a quote character strips double quotes from both ends of
                            ' the value, so a value stored as "X" is written as X.
                            .Cells(intRow, 1).Value = dr("UrType").ToString().Trim(""""c)
                            .Cells(intRow, 1).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 1).HorizontalAlignment = XlHAlign.xlHAlignLeft
                            ' The note number is assigned through Formula, so Excel treats the
                            ' text as typed cell input rather than as a literal string.
                            .Cells(intRow, 2).Formula = dr("Return_no").ToString().Trim(""""c)
                            .Cells(intRow, 2).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 2).HorizontalAlignment = XlHAlign.xlHAlignLeft
                            .Cells(intRow, 3).Value = dr("Return_date").ToString().Trim(""""c)
                            .Cells(intRow, 3).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 3).HorizontalAlignment = XlHAlign.xlHAlignLeft
                            ' The date format takes effect only if Excel recognises the written
                            ' text as a date. Otherwise the text is shown as is.
                            .Cells(intRow, 3).NumberFormat = "dd-MMM-yy"
                            .Cells(intRow, 4).Value = dr("DType").ToString().Trim(""""c)
                            .Cells(intRow, 4).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 4).HorizontalAlignment = XlHAlign.xlHAlignLeft


                            .Cells(intRow, 5).Value = dr("PlaceofSupply").ToString().Trim(""""c)
                            .Cells(intRow, 5).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            ' Format returns a string. The "0.00" number format applies once Excel
                            ' stores the value as a number.
                            .Cells(intRow, 6).Value = Format(Val(dr("Net_Amount")), "#0.00")
                            .Cells(intRow, 6).NumberFormat = "0.00"
                            .Cells(intRow, 6).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 6).HorizontalAlignment = XlHAlign.xlHAlignRight

                            ' Column 7 ("Applicable % of Tax Rate") has a heading but is left
                            ' empty on every detail row.
                            .Cells(intRow, 8).Value = Format(Val(dr("GSTPer")), "#0.00")
                            .Cells(intRow, 8).NumberFormat = "0.00"
                            .Cells(intRow, 8).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 8).HorizontalAlignment = XlHAlign.xlHAlignRight

                            .Cells(intRow, 9).Value = Format(Val(dr("TaxableValue")), "#0.00")
                            .Cells(intRow, 9).NumberFormat = "0.00"
                            .Cells(intRow, 9).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 9).HorizontalAlignment = XlHAlign.xlHAlignRight
                            ' Adds the value already rounded to two decimals, so the total matches
                            ' the displayed cells. For example, 100.004 and 50.006 add as 100.00 +
                            ' 50.01 = 150.01, with the string converted back to Double implicitly.
                            totTaxableVal += Format(Val(dr("TaxableValue")), "#0.00")

                            .Cells(intRow, 10).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                            .Cells(intRow, 10).NumberFormat = "0.00"
                            .Cells(intRow, 10).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(intRow, 10).HorizontalAlignment = XlHAlign.xlHAlignRight
                        Next
                        ' Unlike the other row-3 totals, which come from result1, this one is
                        ' computed here and so can only be written after every detail row has been
                        ' summed.
                        .Cells(2, 9) = "Total Taxable Value"
                        .Cells(2, 9).BorderAround(, XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 9).HorizontalAlignment = XlHAlign.xlHAlignRight
                        .Cells(3, 9).NumberFormat = "0.00"
                        .Cells(3, 9).Value = totTaxableVal

                    End With
                End Using
            End Using

        Catch ex As Exception
            ' Any failure is shown as a message, whether in the request, the JSON, a missing
            ' column or a call into Excel. The sheet keeps whatever was written before the
            ' failure.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
