' Fills an Excel worksheet with the GSTR-1 B2CL section from a web service, as part of the
' FrmExcelExportGSTR1 form. Exportb2cl builds a date-range and company filter, sends it to the
' GetExportToB2Cl endpoint on the configured host, and parses the JSON reply into a summary table
' and a detail table. It writes a title in row 1, summary captions and totals in rows 2 and 3,
' column headers in row 4, and one invoice per row from row 5. Any failure along the way is
' reported in a message box.
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Net
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form
#Region "GSTR-1 Excel"

    ''' <summary>
    ''' Writes to the worksheet the caller passes in and returns nothing; the sheet's layout is
    ''' fixed by hard-coded row and column numbers, so any change to the header rows must also shift
    ''' the detail start row and the summary cells.
    ''' </summary>
    Private Sub Exportb2cl(ByRef ws As Excel.Worksheet)

        ' SGSTValue accumulates the taxable value of every detail row and ends up as the summary
        ' total in G3.
        Dim WhereCond As String, SGSTValue As Double = 0
        Try
            Dim objservice As New ELMEVEX.WovenServ.WovenService
            Dim ds As New DataSet, sqlprm As New ELMEVEX.WovenServ.SqlParameter
            Dim Apiname As String = "API", Params As String = Nothing
            Dim WrappedData As String

            Dim objclsdtls As New ELMEVEX.WovenServ.WovenService, FromDt As String, ToDt As String
            ' Both pickers are formatted by DtToYMD to compare against CONVERT style 112, which
            ' yields yyyymmdd text, so the filter selects bills in the chosen company whose date
            ' falls in the inclusive range.
            WhereCond = " AND CONVERT(VARCHAR(10),SBH.sALES_BILL_DATE,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(Me.DateTimePickerToDate.Value) & "' and Sbh.Company_id=" & gblCompId
            Dim ProdGrpId As Object = Nothing
            Dim UrlString As String
            Host = My.Settings.Host.ToString
            ' The whole filter text, quotes and spaces included, is appended as the last path
            ' segment of the request URL, so the service must read the filter from its route.
            UrlString = (String.Concat(Host, "/GetExportToB2Cl/", WhereCond))
            ' Declared as Object, so Method and GetResponse are resolved late-bound at run time.
            Dim myHttpWebRequest As Object = CType(WebRequest.Create(UrlString), HttpWebRequest)
            myHttpWebRequest.Method = "GET"
            Using myHttpWebResponse As WebResponse = myHttpWebRequest.GetResponse
                Using myStreamReader As StreamReader = New StreamReader(myHttpWebResponse.GetResponseStream())
                    Dim response As Object = myStreamReader.ReadToEnd()
                    ' The reply must be a JSON object holding "result1" with the summary row and
                    ' "result2" with the invoice rows.
                    Dim values As JObject = JObject.Parse(CType(response, String))
                    Dim dt1 As JArray = CType(values("result1"), JArray)
                    Dim dt2 As JArray = CType(values("result2"), JArray)

                    Dim dtsummary As DataTable = JArrayToDataTable(dt1)
                    Dim dtDetails As DataTable = JArrayToDataTable(dt2)
                    dtsummary.TableName = "Header"
                    dtDetails.TableName = "Detail"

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

                        ' UsedRange covers only cells already in use at this point, so cells
                        ' written later fall outside it and get their fonts from the explicit row
                        ' ranges below.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                        .Cells(1, 1) = "Summary For B2CL(5)"
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)


                        .Range("A2:I2").Font.Size = 10
                        .Range("A2:I2").Font.Bold = True
                        .Range("A2:I2").Font.Name = "Times New Roman"
                        .Range("A2:I2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A2:I2").Font.Color = ColorTranslator.ToOle(Color.White)

                        .Range("A3:K3").Font.Size = 11
                        .Range("A3:K3").Font.Bold = False
                        .Range("A3:K3").Font.Name = "Times New Roman"

                        .Range("A4:I4").Font.Size = 10
                        .Range("A4:I4").Font.Bold = True
                        .Range("A4:I4").Font.Name = "Times New Roman"
                        .Range("A4:I4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:I4").Font.Color = ColorTranslator.ToOle(Color.Black)

                        .Cells(2, 1) = "No.of Invoices"
                        .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Reads row 0 of the summary, so an empty result1 throws here and ends the
                        ' export through the message box.
                        .Cells(3, 1).Value = Trim(dtsummary.Rows(0)("Totalinvoice"))
                        .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                        .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Val turns the text into a number (non-numeric text gives 0) and Format
                        ' makes a two-decimal string, e.g. 1234.5 becomes "1234.50"; NumberFormat
                        ' then fixes the display.
                        .Cells(3, 3).Value = Format(Val(dtsummary.Rows(0)("TotalValue")), "#0.00")
                        .Cells(3, 3).NumberFormat = "0.00"
                        .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        ' C2, G2 and H2 get borders but no caption text; the value under G2 is
                        ' filled in only after the loop.
                        .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 8).Value = Format(Val(dtsummary.Rows(0)("CessAmount")), "#0.00")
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
                        ' n starts at the header row 4 and is incremented before each write, so
                        ' the first invoice lands in row 5.
                        Dim n As Integer = 4
                        For Each dr As DataRow In dtDetails.Rows
                            n += 1
                            ' Lets the form process pending window messages between rows so it
                            ' stays responsive during the slow COM writes.
                            Application.DoEvents()
                            ' Trim with a quote character strips leading and trailing double
                            ' quotes, e.g. "INV01" wrapped in quotes becomes INV01.
                            .Cells(n, 1).Value = dr("Invoice_No").ToString.Trim(""""c)
                            .Cells(n, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(n, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            ' The date is written as text; the dd-MMM-yy format shows only if
                            ' Excel converts that text to a date.
                            .Cells(n, 2).Value = dr("Sales_Bill_Date").ToString.Trim(""""c)
                            .Cells(n, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(n, 2).NumberFormat = "dd-MMM-yy"
                            .Cells(n, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(n, 3).Value = Format(Val(dr("Net_Amount")), "#0.00")
                            .Cells(n, 3).NumberFormat = "0.00"
                            .Cells(n, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(n, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(n, 4).Value = dr("PlaceofSupply").ToString.Trim(""""c)
                            .Cells(n, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            ' The applicable tax rate percentage column is left blank but still
                            ' bordered and centered.
                            .Cells(n, 5).Value = ""
                            .Cells(n, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(n, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                            .Cells(n, 6).Value = Format(Val(dr("GSTPer")), "#0.00")
                            .Cells(n, 6).NumberFormat = "0.00"
                            .Cells(n, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(n, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(n, 7).Value = Format(Val(dr("TaxableValue")), "#0.00")
                            .Cells(n, 7).NumberFormat = "0.00"
                            .Cells(n, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(n, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Format returns a string that is implicitly converted back to Double,
                            ' so each value is rounded before summing, e.g. 100.456 adds 100.46.
                            SGSTValue += Format(Val(dr("TaxableValue")), "#0.00")

                            ' The ExciseAmt field is written under the Cess Amount header.
                            .Cells(n, 8).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                            .Cells(n, 8).NumberFormat = "0.00"
                            .Cells(n, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(n, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .Cells(n, 9).Value = dr("E_Commerce_GSTIN").ToString.Trim(""""c)
                            .Cells(n, 9).NumberFormat = "@"

                        Next

                        ' After all rows are written, G3 receives the rounded taxable total, e.g.
                        ' rows of 100.46 and 50.00 give 150.46.
                        .Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 7).NumberFormat = "0.00"
                        .Cells(3, 7).Value = SGSTValue
                    End With
                End Using
            End Using
        Catch ex As Exception
            ' Network, JSON, missing-field and Excel errors all end here, and rows already written
            ' stay on the sheet.
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region


End Class
End Namespace
