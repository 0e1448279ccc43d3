' Builds one worksheet section of a GST export: the summary of nil rated, exempted and non-GST
' outward supplies. The single routine requests rows for the company and the form's date range
' from a web service and parses the JSON reply into a DataTable through JArrayToDataTable. It then
' lays out the title, the total and the column headers in rows 1 to 4. Each data row goes from row
' 5 down, and the summed nil-rated amount goes back into the total cell.
Imports Microsoft.Office.Interop
Imports System.Web
Imports System.Net
Imports Newtonsoft.JSON
Imports System.IO
Imports System.Xml
Imports Newtonsoft.Json.Linq
Imports System.ComponentModel

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into columns A to D of the given worksheet, starting at row 1, so the caller should
    ''' pass a sheet or area meant for this section.
    ''' </summary>
    Private Sub ExportToexamp(ByRef ws As Excel.Worksheet)

        Try

            Dim kk As String
            Dim total As Double = 0
            Dim JsonTxt As String

            Dim xmldoc As XmlDocument

            kk = ""


            Dim ds As DataSet
            Dim ws6 As WovenServ.WovenService
            Dim par7 As WovenServ.SqlParameter


            xmldoc = New XmlDocument
            ws6 = New WovenServ.WovenService


            ds = New DataSet

            par7 = New WovenServ.SqlParameter

            Dim rno As String = "API"
            Dim data As String
            Dim ws7 As New WovenServ.WovenService

            data = ""
            ' Host is assigned outside this routine's locals, so reading the setting here also
            ' changes the value other code sees.
            Host = My.Settings.Host.ToString()
            ' The request path carries the company id and both picker dates as path segments,
            ' giving one GET per export with no query string.
            Dim URI As String = Host & "/GetExempted/" & gblCompId & "/" & DtToYMD(Me.DateTimePickerFromDate.Value) & "/" & DtToYMD(Me.DateTimePickerToDate.Value)
            Dim myWebRequest As Object = CType(WebRequest.Create(URI), HttpWebRequest)
            myWebRequest.Method = "GET"
            ' The Using blocks close the response stream and the reader even when parsing or Excel
            ' calls throw partway.
            Using myWebResponse As WebResponse = myWebRequest.GetResponse()
                Using myWebSource As StreamReader = New StreamReader(myWebResponse.GetResponseStream())
                    Dim myPageHTML As Object = myWebSource.ReadToEnd()
                    ' The service replies with a bare JSON array, and JObject.Parse needs an
                    ' object, so the array is wrapped under a Table1 key and read back out on the
                    ' next line; a reply that is not an array makes that cast fail and lands in
                    ' the Catch.
                    myPageHTML = "{""Table1"":" & myPageHTML & "}"
                    Dim jsonObj As JObject = JObject.Parse(CStr(myPageHTML))
                    Dim dtasources As JArray = jsonObj("Table1")
                    Dim dt As DataTable = JArrayToDataTable(dtasources)
                    dt.TableName = "Header"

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

                        ' UsedRange covers only the cells already in use when this runs, so the
                        ' font and white fill apply to earlier content, not to cells written
                        ' below.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                        .Cells(1, 1) = "Summary For Nil rated, exempted and non GST outward supplies (8)"
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)

                        .Range("A2:D2").Font.Size = 10
                        .Range("A2:D2").Font.Bold = True
                        .Range("A2:D2").Font.Name = "Times New Roman"
                        .Range("A2:D2").Font.Bold = True
                        .Range("A2:D2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A2:D2").Font.Color = ColorTranslator.ToOle(Color.White)
                        .Range("A3:D3").Font.Size = 11
                        .Range("A3:D3").Font.Bold = False
                        .Range("A3:D3").Font.Name = "Times New Roman"

                        .Range("A4:D4").Font.Size = 10
                        .Range("A4:D4").Font.Bold = True
                        .Range("A4:D4").Font.Name = "Times New Roman"
                        .Range("A4:D4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:D4").Font.Color = ColorTranslator.ToOle(Color.Black)


                        .Cells(2, 2) = "Total Nil Rated Supplies"
                        .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 3) = "Total Exempted Supplies"
                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 4) = "Total Non-GST Supplies"
                        .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                        .Cells(3, 4).NumberFormat = "0.00"

                        .Cells(3, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(4, 1) = "Description"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Nil Rated Supplies"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "Exempted (other than nil rated/non GST supply )"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 4) = "Non-GST supplies"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                        ' Starts at the header row so that the first increment puts the first
                        ' record on row 5.
                        Dim row As Integer = 4
                        For Each datarw As DataRow In dt.Rows
                            row = row + 1
                            ' Letting the message loop run between rows keeps the form responsive
                            ' during long exports.
                            Application.DoEvents()
                            ' Strips double-quote characters from both ends of the description.
                            .Cells(row, 1).Value = datarw("Description").ToString.Trim(Chr(34))
                            .Cells(row, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            ' Val reads the leading number of the field's text and yields 0 for
                            ' non-numeric text, so a bad value exports as 0.00 rather than
                            ' failing.
                            .Cells(row, 2).Value = Format(Val(datarw("Gstper")), "#0.00")
                            .Cells(row, 2).NumberFormat = "0.00"
                            .Cells(row, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(row, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Each amount is rounded to two decimals as text before it is added,
                            ' so the total matches the displayed cells; for example, rows of 100.5
                            ' and 20 add "100.50" and "20.00" to give 120.5.
                            total = total + Format(Val(datarw("Gstper")), "#0.00")

                            ' The exempted and non-GST columns are written as fixed zero text for
                            ' every row, so only the nil-rated column contributes to the total.
                            .Cells(row, 3).Value = "0.00"
                            .Cells(row, 3).NumberFormat = "0.00"
                            .Cells(row, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(row, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                            .Cells(row, 4).Value = "0.00"
                            .Cells(row, 4).NumberFormat = "0.00"
                            .Cells(row, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(row, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        Next
                        .Cells(2, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 2).NumberFormat = "0.00"
                        ' The running sum lands in B3, under the Total Nil Rated Supplies heading
                        ' in row 2; with no rows it stays 0.
                        .Cells(3, 2).Value = total

                    End With
                End Using
            End Using

        Catch ex As Exception
            ' Any network, JSON or Excel error is shown to the user and the routine returns,
            ' leaving whatever rows were already written on the sheet.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
End Namespace
