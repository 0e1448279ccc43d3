' Builds the B2CL sheet of a GSTR2A Excel export for the date range picked on the form. It fetches
' summary and invoice-level detail from a web service on the configured host and parses the JSON
' reply into two tables. The summary fills rows 1 to 3, the column captions fill row 4, and each
' detail record fills one row from row 5 down. The taxable-value total in G3 is summed during the
' detail loop and written only after it ends. Any failure is reported in a message box and leaves
' the sheet as far as it got.
#Region "Imports"

Imports VB = Microsoft.VisualBasic
Imports ELMEVEX.WovenServ
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Net
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel

#End Region

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form


#Region "B2CL EXPORT"


    Private Sub Exportb2cl(ByRef ws As Excel.Worksheet)

        Try

            ' Running sum of the rounded taxable values of every detail row, written to G3 once
            ' the loop has ended; it stays 0 when there are no detail rows.
            Dim cnt As Double = 0
            Dim WhereCond As String
            Dim objWovenService As New WovenService
            Dim objPara As SqlParameter()
            Dim objData As New DataSet
            Dim Para As New SqlParameter
            Dim mailSubjectVar As String = "API"
            Dim msgBodyVar As String = Nothing
            Dim mailSignatureVar As String = Nothing
            Dim wovens As New WovenService
            ' Builds a SQL filter fragment that keeps invoices of the current company whose
            ' PurInvDate, as SQL Server style-112 text (yyyymmdd), lies between the two picker
            ' dates; this text comparison matches date order only if DtToYMD returns the same
            ' eight-digit form.
            WhereCond = " AND CONVERT(VARCHAR(10),PBH.PurInvDate,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and Pbh.Company_id=" & gblCompId
            Dim ResultSet As Object = Nothing
            Dim XMLResult As XmlDocument
            Host = My.Settings.Host.ToString
            ' The filter fragment is sent as a URL path segment, and the company id is sent again
            ' as the last segment.
            Dim url As String = Host & "/GetGSTR2AExportToB2Cl/" & WhereCond & "/" & gblCompId


            Dim request As Object = DirectCast(WebRequest.Create(url), HttpWebRequest)
            request.Method = "GET"

            Using response As WebResponse = request.GetResponse()
                Using reader As New StreamReader(response.GetResponseStream())
                    ResultSet = reader.ReadToEnd()

                    ' The reply must be a JSON object whose "result1" array holds the summary and
                    ' whose "result2" array holds one entry per detail row.
                    Dim dataObject As JObject = JObject.Parse(ResultSet)
                    Dim dataObject1 As JArray = dataObject("result1")
                    Dim dataObject2 As JArray = dataObject("result2")
                    Dim dt As DataTable = JArrayToDataTable(dataObject1)
                    Dim dt1 As DataTable = JArrayToDataTable(dataObject2)
                    dt.TableName = "Header"
                    dt1.TableName = "Detail"


                    ' All of A:K is set to 28 first; columns 1 to 9 are then overridden, so only J
                    ' and K keep that width.
                    ws.Columns("A:K").ColumnWidth = 28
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
                        ' UsedRange is taken before this method writes any cells, so cells written
                        ' later here don't get this font or fill; that is why rows 2 to 4 set
                        ' their own font.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = Drawing.ColorTranslator.ToWin32(Drawing.Color.White)

                        .Cells(1, 1) = "Summary For B2CL(5)"
                        ' BorderAround is given an omitted line style, a thin weight, colour index
                        ' 48 and an explicit grey RGB colour; the same call is repeated for every
                        ' bordered cell below.
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        .Range("A2:I2").Font.Size = 10
                        .Range("A2:I2").Font.Bold = True
                        .Range("A2:I2").Font.Name = "Times New Roman"
                        .Range("A2:I2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A2:I2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        .Range("A3:K3").Font.Size = 11
                        .Range("A3:K3").Font.Bold = False
                        .Range("A3:K3").Font.Name = "Times New Roman"


                        .Range("A4:I4").Font.Size = 10
                        .Range("A4:I4").Font.Bold = True
                        .Range("A4:I4").Font.Name = "Times New Roman"
                        .Range("A4:I4").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)
                        .Range("A4:I4").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                        .Cells(2, 1) = "No.of Invoices"
                        .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Reads only the first summary row; an empty summary table throws here,
                        ' which the Catch turns into a message box.
                        .Cells(3, 1).Value = Trim(dt.Rows(0)("Totalinvoice"))
                        .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Val takes the leading numeric part of the text, or 0 if there is none,
                        ' and Format rounds it to two decimals, so "1234.5" becomes the text
                        ' "1234.50". The "0.00" number format then controls how Excel displays the
                        ' value.
                        .Cells(3, 3).Value = VB.Format(Val(dt.Rows(0)("TotalValue")), "#0.00")
                        .Cells(3, 3).NumberFormat = "0.00"
                        .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 8).Value = VB.Format(Val(dt.Rows(0)("CessAmount")), "#0.00")
                        .Cells(3, 8).NumberFormat = "0.00"
                        .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(4, 1) = "Invoice Number"
                        .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Invoice date"
                        .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "Invoice Value"
                        .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 4) = "Place Of Supply"
                        .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 5) = "Applicable % of Tax Rate"
                        .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 6) = "Rate"
                        .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 7) = "Taxable Value"
                        .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 8) = "Cess Amount"
                        .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 9) = "E-Commerce GSTIN"
                        .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Row 4 holds the captions, so the increment at the top of the loop puts
                        ' the first detail record on row 5.
                        Dim l As Integer = 4
                        For Each r As DataRow In dt1.Rows
                            l += 1
                            ' Lets the form repaint and handle input between rows during a long
                            ' export, so form events can run while this loop is still going.
                            Application.DoEvents()
                            ' Trimming the double-quote character removes quote marks that enclose
                            ' the field's text.
                            ws.Cells(l, 1).Value = r("Invoice_No").ToString.Trim(""""c)
                            ws.Cells(l, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ws.Cells(l, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter


                            ws.Cells(l, 2).Value = r("PurInvDate").ToString.Trim(""""c)
                            ws.Cells(l, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' The value is assigned as text, so this date format shows only if
                            ' Excel converts that text into a date when it is written.
                            ws.Cells(l, 2).NumberFormat = "dd-MMM-yy"
                            ws.Cells(l, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ws.Cells(l, 3).Value = VB.Format(Val(r("Net_Amount")), "#0.00")
                            ws.Cells(l, 3).NumberFormat = "0.00"
                            ws.Cells(l, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ws.Cells(l, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ws.Cells(l, 4).Value = r("PlaceofSupply").ToString.Trim(""""c)
                            ws.Cells(l, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ' The "Applicable % of Tax Rate" column is always written blank.
                            ws.Cells(l, 5).Value = ""
                            ws.Cells(l, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ws.Cells(l, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            ws.Cells(l, 6).Value = VB.Format(Val(r("GSTPer")), "#0.00")
                            ws.Cells(l, 6).NumberFormat = "0.00"

                            ws.Cells(l, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ws.Cells(l, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ws.Cells(l, 7).Value = VB.Format(Val(r("TaxableValue")), "#0.00")
                            ws.Cells(l, 7).NumberFormat = "0.00"

                            ws.Cells(l, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ws.Cells(l, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' The formatted text converts back to Double, so each row is rounded
                            ' before it is added: 10.456 and 5.123 add up to 15.58 rather than
                            ' 15.579, and G3 can differ slightly from the sum of the unrounded
                            ' values.
                            cnt += VB.Format(Val(r("TaxableValue")), "#0.00")
                            ' The "Cess Amount" column takes its value from the record's ExciseAmt
                            ' field.
                            ws.Cells(l, 8).Value = VB.Format(Val(r("ExciseAmt")), "#0.00")
                            ws.Cells(l, 8).NumberFormat = "0.00"

                            ws.Cells(l, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            ws.Cells(l, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ws.Cells(l, 9).Value = r("E_Commerce_GSTIN").ToString.Trim(""""c)
                            ' The text format is applied after the value has already been written
                            ' to the cell.
                            ws.Cells(l, 9).NumberFormat = "@"

                        Next
                        ' The total goes into G3 only here because it depends on every detail row;
                        ' summary row 3 lines up with the Invoice Value, Taxable Value and Cess
                        ' Amount columns.
                        ws.Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(3, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        ws.Cells(3, 7).NumberFormat = "0.00"
                        ws.Cells(3, 7).Value = cnt
                    End With
                End Using
            End Using

        Catch ex As Exception
            ' Any failure, whether in the web request, the JSON parsing, a missing column or Excel
            ' automation, only shows its message, and the worksheet keeps whatever was already
            ' written.
            VB.MsgBox(ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
