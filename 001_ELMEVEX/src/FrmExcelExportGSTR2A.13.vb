' Fills an Excel worksheet with an HSN summary of purchase data for the date range and company
' chosen on the form. ExporttoHSN builds a filter from the two date pickers and the company id,
' sends it in the URL of a GET request to the configured host, and parses the JSON reply into a
' header table and a detail table. The sheet is laid out with a title in row 1, summary captions
' in row 2, summary totals in row 3, column captions in row 4 and one detail row per record from
' row 5 down. Totals are summed while the detail rows are written and are put into row 3 only
' after the loop.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.IO
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes into the given worksheet. Any exception from the request, the JSON parsing or the
    ''' cell writes is shown in a message box rather than passed to the caller, so a failure can
    ''' leave the sheet partly filled.
    ''' </summary>
    Private Sub ExporttoHSN(ByRef ws As Excel.Worksheet)
        Try
            Dim xmlD As New System.Xml.XmlDocument
            Dim WS1 As New ELMEVEX.WovenServ.WovenService
            Dim DS As New DataSet
            Dim PARAM_REPORT_MASTER As New ELMEVEX.WovenServ.SqlParameter
            Dim PARAM_COMPANY_ID As New ELMEVEX.WovenServ.SqlParameter
            Dim JSONString As String = "API"
            Dim authKey As String
            Dim Data As String = authKey
            Dim WSR As New ELMEVEX.WovenServ.WovenService
            Dim HSNCaption, SAC As String
            Dim Service, Material As String
            Service = "" : Material = ""
            ' Service filters on the purchase invoice date and the company. The date is turned
            ' into text with CONVERT style 112 (yyyymmdd), so BETWEEN compares strings and only
            ' gives a correct range if DtToYMD produces the same eight-digit form.
            Service = " CONVERT(VARCHAR(10),PBH.PurInvDate,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' And pbh.Company_id = " & Val(gblCompDet.CompanyId) & ""
            ' Material starts with " / " and filters on Mr_date and sbh.Company_id. The two
            ' fragments are appended back to back, so this slash is what separates them in the URL
            ' path.
            Material = " / CONVERT(VARCHAR(10),Mr_date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' And sbh.Company_id = " & Val(gblCompDet.CompanyId)
            Dim EXSTKJOBPARAMARRAY As Object = authKey
            ' Overwrites the class-level Host with the configured value on every call, so any
            ' other code that reads Host afterwards sees this setting.
            Host = My.Settings.Host.ToString()
            ' The filter fragments go into the URL path directly after the endpoint name.
            Dim httprequest As String = Host & "/GetGSTR2AExportToHSN/" & Service & Material & ""
            ' request is typed Object, so Method and GetResponse below are late-bound calls on the
            ' HttpWebRequest.
            Dim request As Object = DirectCast(System.Net.WebRequest.Create(httprequest), System.Net.HttpWebRequest)
            request.Method = "Get"
            ' GetResponse throws a WebException for an unreachable host or an error status, which
            ' lands in the Catch. The Using blocks close the reader and the response on every exit
            ' path.
            Using response As System.Net.WebResponse = request.GetResponse()
                Using reader As New System.IO.StreamReader(response.GetResponseStream())
                    Dim responseString As Object
                    responseString = reader.ReadToEnd()
                    Dim x1 As Newtonsoft.Json.Linq.JObject
                    ' The whole body is read into memory and must be a JSON object with the array
                    ' properties result1 and result2.
                    x1 = Newtonsoft.Json.Linq.JObject.Parse(responseString) ' converts string to Json object
                    Dim y As Newtonsoft.Json.Linq.JArray 'declare array
                    Dim z As Newtonsoft.Json.Linq.JArray
                    ' result1 becomes the Header table, which supplies the HSN count for row 3.
                    ' result2 becomes the Detail table, which supplies one worksheet row per
                    ' element.
                    y = x1("result1") 'Json object filled in Jarray
                    z = x1("result2")
                    Dim b1 As DataTable
                    ' The loop reads the Detail columns by name: PHSNCode, Description, UQC, Qty,
                    ' Net_Amount, GSTPER, TaxableValue, igst, cgst, SGST and ExciseAmt. If any of
                    ' them is absent, the row indexer throws and the export ends in the Catch.
                    b1 = JArrayToDataTable(y)
                    Dim b2 As DataTable
                    b2 = JArrayToDataTable(z)
                    b1.TableName = "Header"
                    b2.TableName = "Detail"

                    ws.Columns("A:N").ColumnWidth = 28
                    With ws
                        .Columns(1).ColumnWidth = 15
                        .Columns(2).ColumnWidth = 20
                        .Columns(3).ColumnWidth = 20
                        .Columns(4).ColumnWidth = 24

                        .Columns(5).ColumnWidth = 24

                        .Columns(6).ColumnWidth = 20
                        .Columns(7).ColumnWidth = 24
                        .Columns(8).ColumnWidth = 24

                    End With
                    'Excel Formatting
                    'Header Cell Formatting
                    ws.UsedRange.Font.Name = "Times New Roman"
                    ' This line and the font line above run before any cell is written here. The
                    ' Times New Roman font and white fill therefore reach only the range in use at
                    ' that moment, not the rows added below.
                    ws.UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                    ' Only A1 gets the bold SteelBlue title style. The row 2 captions get the same
                    ' colours from the A2:K2 block below.
                    ws.Cells(1, 1) = "Summary For HSN(12)"
                    ws.Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Range("A1:A1").Font.Bold = True
                    ws.Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    ws.Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    ' Rows 2, 3 and 4 are each styled as a block from A to K, which are the eleven
                    ' columns this method writes.
                    ws.Range("A2:K2").Font.Size = 10
                    ws.Range("A2:K2").Font.Bold = True
                    ws.Range("A2:K2").Font.Name = "Times New Roman"
                    ws.Range("A2:K2").Font.Bold = True
                    ws.Range("A2:K2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    ws.Range("A2:K2").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    ws.Range("A3:K3").Font.Size = 11
                    ws.Range("A3:K3").Font.Bold = False
                    ws.Range("A3:K3").Font.Name = "Times New Roman"
                    ws.Range("A4:K4").Font.Size = 10
                    ws.Range("A4:K4").Font.Bold = True
                    ws.Range("A4:K4").Font.Name = "Times New Roman"
                    ws.Range("A4:K4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightSalmon)
                    ws.Range("A4:K4").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.Black)
                    ws.Cells(2, 1) = "No. of HSN"
                    ws.Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The "No. of HSN" value is the first header row's Category_Id passed through
                    ' Val. An empty result1 makes Rows(0) throw, which ends the export before any
                    ' detail row is written.
                    ws.Cells(3, 1).Value = Val(b1.Rows(0)("Category_Id"))
                    ws.Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                    ' Row 2 captions sit only over the columns that receive totals after the loop:
                    ' E, G, H, I, J and K. Columns B to D and F have no total.
                    ws.Cells(2, 5) = "Total Value"
                    ws.Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' E3 and K3 are formatted here and again after the loop, where their values
                    ' are written.
                    ws.Cells(3, 5).NumberFormat = "0.00"
                    ws.Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                    ws.Cells(2, 7) = "Total Taxable Value"
                    ws.Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ws.Cells(2, 8) = "Total Integrated Tax"
                    ws.Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ws.Cells(2, 9) = "Total Central Tax"
                    ws.Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ws.Cells(2, 10) = "Total State/UT Tax"
                    ws.Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ws.Cells(2, 11) = "Total Cess"
                    ws.Cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(3, 11).NumberFormat = "0.00"
                    ws.Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    'NEXT HEADER
                    ws.Cells(4, 1) = "HSN"
                    ' The row 4 captions follow the order in which each detail record fills
                    ' columns 1 to 11 in the loop.
                    ws.Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 2) = "Description"
                    ws.Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 3) = "UQC"
                    ws.Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 4) = "Total Quantity"
                    ws.Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 5) = "Total Value"
                    ws.Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 6) = "Rate"
                    ws.Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 7) = "Taxable Value"
                    ws.Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 8) = "Integrated Tax Amount"
                    ws.Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 9) = "Central Tax Amount"
                    ws.Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 10) = "State/UT Tax Amount"
                    ws.Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(4, 11) = "Cess Amount"
                    ws.Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    'Add Data In Excel cell As Row Wise
                    Dim i As Decimal = 4
                    ' i, declared as Decimal just above, is the current sheet row. It starts at 4
                    ' and is incremented before each write, so the first detail record lands in
                    ' row 5. The Double variables below are the running totals for row 3.
                    Dim c As Long
                    c = 0
                    Dim tt As Double = 0
                    Dim tv As Double = 0
                    Dim ta As Double = 0
                    Dim igta As Double = 0
                    Dim cgta As Double = 0
                    Dim SGSTa As Double = 0
                    Dim csta As Double = 0
                    ' Runs once per result2 element. If result2 is empty, nothing is written below
                    ' row 4 and every total in row 3 stays 0.
                    For Each Dr As DataRow In b2.Rows
                        i = i + 1

                        ' DoEvents lets the form repaint and handle input during a long export,
                        ' which also means other form events can run while the sheet is half
                        ' written.
                        Application.DoEvents()
                        ' Text fields lose any leading or trailing double-quote characters, so a
                        ' code stored as "8471" with its quotes is written as 8471.
                        ws.Cells(i, 1).Value = Dr("PHSNCode").ToString.Trim(""""c)
                        ws.Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        ws.Cells(i, 2).Value = Dr("Description").ToString.Trim(""""c)
                        ws.Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ws.Cells(i, 3).Value = Dr("UQC").ToString.Trim(""""c)
                        ws.Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                        ' Val turns text that does not start with a number into 0, and Format
                        ' rounds to two decimals before the value reaches the cell.
                        ws.Cells(i, 4).Value = Format(Val(Dr("Qty")), "#0.00")
                        ws.Cells(i, 4).NumberFormat = "0.00"
                        ws.Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        Dim totv As Double
                        ' Assigning the formatted string to a Double rounds Net_Amount to two
                        ' places. For example, 1234.567 becomes "1234.57" and then 1234.57, so the
                        ' cell and the running total use the same figure.
                        totv = Format(Val(Dr("Net_Amount")), "#0.00")

                        ws.Cells(i, 5).Value = totv
                        ws.Cells(i, 5).NumberFormat = "0.00"
                        ws.Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        ' The running total is re-rounded after each addition. For example, tv of
                        ' 100.10 plus totv of 1234.57 is stored as 1334.67, which trims any
                        ' floating-point remainder.
                        tv = Format(Val(tv + totv), "#0.00")

                        ' GSTPER fills the Rate column and is the only numeric detail column
                        ' without a total.
                        ws.Cells(i, 6).Value = Format(Val(Dr("GSTPER")), "#0.00")
                        ws.Cells(i, 6).NumberFormat = "0.00"
                        ws.Cells(i, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        ws.Cells(i, 7).Value = Format(Val(Dr("TaxableValue")), "#0.00")
                        ws.Cells(i, 7).NumberFormat = "0.00"
                        ws.Cells(i, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        ' The rounded string is added to the Double through implicit conversion,
                        ' so ta sums the same two-decimal values shown in column G. igta and cgta
                        ' below work the same way for columns H and I.
                        ta += Format(Val(Dr("TaxableValue")), "#0.00")

                        ws.Cells(i, 8).Value = Format(Val(Dr("igst")), "#0.00")
                        ws.Cells(i, 8).NumberFormat = "0.00"
                        ws.Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        igta += Format(Val(Dr("igst")), "#0.00")

                        ws.Cells(i, 9).Value = Format(Val(Dr("cgst")), "#0.00")
                        ws.Cells(i, 9).NumberFormat = "0.00"
                        ws.Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        cgta += Format(Val(Dr("cgst")), "#0.00")

                        ' SGST is written as the raw field value, rounded only by the display
                        ' format, while SGSTa adds its Val value rounded to two decimals.
                        ' ExciseAmt in column K is handled the same way with csta.
                        ws.Cells(i, 10).Value = Dr("SGST")
                        ws.Cells(i, 10).NumberFormat = "0.00"
                        ws.Cells(i, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        SGSTa += Format(Val(Dr("SGST")), "#0.00")

                        ws.Cells(i, 11).Value = Dr("ExciseAmt")
                        ws.Cells(i, 11).NumberFormat = "0.00"
                        ws.Cells(i, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws.Cells(i, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        csta += Format(Val(Dr("ExciseAmt")), "#0.00")
                    Next

                    ' The row 3 totals are written only here because they depend on every detail
                    ' row. Each total sits under its caption in row 2.
                    ws.Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ws.Cells(3, 5).NumberFormat = "0.00"
                    ws.Cells(3, 5).Value = tv

                    ws.Cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(3, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ws.Cells(3, 7).NumberFormat = "0.00"
                    ws.Cells(3, 7).Value = ta

                    ws.Cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ws.Cells(3, 8).NumberFormat = "0.00"
                    ws.Cells(3, 8).Value = igta

                    ws.Cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ws.Cells(3, 9).NumberFormat = "0.00"
                    ws.Cells(3, 9).Value = cgta

                    ws.Cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ws.Cells(3, 10).NumberFormat = "0.00"
                    ws.Cells(3, 10).Value = SGSTa

                    ws.Cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ws.Cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                    ws.Cells(3, 11).NumberFormat = "0.00"
                    ws.Cells(3, 11).Value = csta
                End Using
            End Using
        Catch ex As Exception
            ' Shows the exception text to the user and does not rethrow it, so the caller cannot
            ' tell a failed export from a completed one.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
End Namespace
