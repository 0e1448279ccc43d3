' Fetches nil-rated supply rows for the selected company and date range from a web service and
' writes them into an Excel worksheet as a formatted summary table. ExportToexamp builds a GET URL
' from the configured host, the company id and the two date pickers, then parses the JSON reply
' and turns it into a DataTable through JArrayToDataTable. Rows 1 to 4 hold the titles and
' headers, and each record goes on its own row from row 5 down. The running nil-rated total goes
' into row 3. Any failure is shown in a message box and is not passed to the caller.
Imports System.Drawing.Drawing2D
Imports System.Xml
Imports System.IO
Imports ELMEVEX.WovenServ
Imports System.Drawing.Printing
Imports System.Math
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Xml.Serialization


Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the worksheet it is given in place, so the caller must pass an open sheet and keeps
    ''' ownership of it.
    ''' </summary>
    Private Sub ExportToexamp(ByRef ws As Excel.Worksheet)


        Dim Newopeningbal As String = ""
        Dim totalnil As Double = 0
        Dim str As String
        Dim doc As New XmlDocument
        Dim objWovenService As New WovenServ.WovenService
        Dim param() As SqlParameter
        Dim ds As New DataSet
        Dim TempParam As New SqlParameter
        Dim ID As String = "API"
        Dim strReportType As String
        Dim sing As String
        Dim objWovenService1 As New WovenServ.WovenService
        Dim reader1 As Object
        Try
            ' Host is not declared in this method, so the value assigned here is also visible
            ' outside it.
            Host = My.Settings.Host.ToString

            ' Example: company 5 gives Host/GetGSTR2AExempted/5/from/to, with both dates formatted
            ' by modCommon.DtToYMD.
            str = Host + "/GetGSTR2AExempted/" + CStr(modCommon.gblCompId) + "/" + modCommon.DtToYMD(DateTimePickerFromDate.Value) + "/" + modCommon.DtToYMD(DateTimePickerToDate.Value)

            ' The URL must be http or https for WebRequest.Create to return an HttpWebRequest;
            ' otherwise the conversion throws and the Catch reports it.
            Dim request1 As HttpWebRequest = WebRequest.Create(str)
            request1.Method = "GET"

            ' The Using blocks dispose the response and the reader even when parsing or Excel work
            ' inside them throws.
            Using webResponse As WebResponse = request1.GetResponse()
                Using reader As StreamReader = New StreamReader(webResponse.GetResponseStream())
                    Dim data = reader.ReadToEnd()

                    ' The body is expected to be a bare JSON array; wrapping it under a "Table1"
                    ' key lets JObject.Parse accept it, so [ {...} ] becomes {"Table1":[ {...} ]}.
                    data = "{""Table1"":" & data & "}"


                    Dim response As JObject = JObject.Parse(data)

                    Dim values As JArray = response("Table1")

                    ' The rows below are read by the column names Description and Gstper, so the
                    ' service records must carry both.
                    Dim dt_Header As DataTable = JArrayToDataTable(values)
                    dt_Header.TableName = "Header"

                    ' The width of 38 for A:D is replaced straight away by the per-column widths
                    ' for columns 1 to 8.
                    ws.Columns("A:D").ColumnWidth = 38
                    With ws
                        .Columns(1).ColumnWidth = 15
                        .Columns(2).ColumnWidth = 20
                        .Columns(3).ColumnWidth = 20
                        .Columns(4).ColumnWidth = 24
                        .Columns(5).ColumnWidth = 24
                        .Columns(6).ColumnWidth = 20
                        .Columns(7).ColumnWidth = 24
                        .Columns(8).ColumnWidth = 24

                        ' UsedRange is evaluated now, so cells written later in this method do not
                        ' get this font or white fill.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                        .Cells(1, 1) = "Summary For Nil rated, exempted and non GST outward supplies (8)"
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                        .Range("A2:D2").Font.Size = 10
                        .Range("A2:D2").Font.Bold = True
                        .Range("A2:D2").Font.Name = "Times New Roman"
                        .Range("A2:D2").Font.Bold = True
                        .Range("A2:D2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A2:D2").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                        .Range("A3:D3").Font.Size = 11

                        .Range("A3:D3").Font.Bold = False
                        .Range("A3:D3").Font.Name = "Times New Roman"
                        .Range("A4:D4").Font.Size = 10
                        .Range("A4:D4").Font.Bold = True
                        .Range("A4:D4").Font.Name = "Times New Roman"
                        .Range("A4:D4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:D4").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.Black)

                        .Cells(2, 2) = "Total Nil Rated Supplies"
                        .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 3) = "Total Exempted Supplies"
                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 4) = "Total Non-GST Supplies"
                        .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' Row 3 holds the totals under the row 2 captions; only B3 later receives
                        ' a value.
                        .Cells(3, 4).NumberFormat = "0.00"
                        .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        '4th Row HEADERS
                        .Cells(4, 1) = "Description"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Nil Rated Supplies"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "Exempted (other than nil rated/non GST supply )"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 4) = "Non-GST supplies"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Starting at 4 and incrementing first places the first record on row 5,
                        ' just below the headers.
                        Dim Ro As Integer = 4
                        For Each row As DataRow In dt_Header.Rows
                            Ro += 1
                            ' DoEvents lets the form repaint during the many per-cell calls to
                            ' Excel.
                            Application.DoEvents()
                            ' Double quotes at either end of the description are stripped.
                            .Cells(Ro, 1).Value = row("Description").ToString().Trim(""""c)
                            .Cells(Ro, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' Val reads the leading numeric part and gives 0 for text or an empty
                            ' string, so "12.5" is written as "12.50".
                            .Cells(Ro, 2).Value = Format(Val(row("Gstper")), "#0.00")
                            .Cells(Ro, 2).NumberFormat = "0.00"
                            .Cells(Ro, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(Ro, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' The formatted string is converted back to Double, so each value is
                            ' rounded to two decimals before it is added: 1.234 and 2.346 add up
                            ' as 1.23 + 2.35 = 3.58.
                            totalnil += Format(Val(row("Gstper")), "#0.00")
                            ' The exempted and non-GST columns are always written as zero on each
                            ' row.
                            .Cells(Ro, 3).Value = "0.00"
                            .Cells(Ro, 3).NumberFormat = "0.00"
                            .Cells(Ro, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(Ro, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(Ro, 4).Value = "0.00"
                            .Cells(Ro, 4).NumberFormat = "0.00"
                            .Cells(Ro, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(Ro, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        Next

                        .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 2).NumberFormat = "0.00"
                        ' B3 is written after the loop, so it covers every row; it stays 0 when
                        ' the service returns no rows.
                        .Cells(3, 2).Value = totalnil

                    End With

                End Using
            End Using



        Catch ex As Exception
            ' An error at any step stops the export there, so the sheet keeps whatever was written
            ' before it.
            MsgBox(ex.Message)
        End Try

    End Sub


End Class
End Namespace
