' Fills an Excel worksheet with the B2CS summary for the company and date range chosen on the
' form. Exportb2cs requests the rows as JSON from a web service and turns them into a DataTable.
' It then writes the sheet from top to bottom: a title in row 1, total labels in row 2, column
' headers in row 4 and one record per row from row 5. The totals gathered while writing the rows
' go into row 3 last.
Imports excel = Microsoft.Office.Interop.Excel
Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data
Imports System.IO
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Web.HttpUtility
Imports ELMEVEX.Validation
Imports ELMEVEX.ChalanNumberValidation
Imports System.Web
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into the worksheet the caller supplies. Row 3 stays empty until the loop has
    ''' finished, because the totals written there are summed while the data rows are written.
    ''' </summary>
    Private Sub Exportb2cs(ByRef ws As excel.Worksheet)
        Try
            Dim ssql As String = ""
            Dim dtTotalTaxable As Double = 0
            Dim dtCess As Double = 0
            Dim Xmldoc As New XmlDocument
            Dim wm = New WovenServ.WovenService
            Dim DS As New DataSet
            Dim PSql As New WovenServ.SqlParameter
            Dim URI As String = "API"
            Dim JsonStr As String
            Dim InRec As String = JsonStr
            Dim ProcName As String
            Dim wm1 = New WovenServ.WovenService
            ssql = " AND CONVERT(VARCHAR(10),SBH.sALES_BILL_DATE,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & _
                    DtToYMD(DateTimePickerToDate.Value) & "' and Sbh.Company_id=" & gblCompId
            Dim wsResult As Object = JsonStr
            ' Host is not declared in this method, so this assignment replaces its stored value
            ' for any other code that reads it.
            Host = My.Settings.Host.ToString()
            ' The path carries the company id, then the from date and the to date, each passed
            ' through DtToYMD. These are the same values the form's date pickers hold.
            Dim url As String = Host & "/GetExportToB2Cs/" & gblCompId & "/" & DtToYMD(DateTimePickerFromDate.Value) & "/" & DtToYMD(DateTimePickerToDate.Value)
            ' req is typed as Object, so Method and GetResponse are late bound on the
            ' HttpWebRequest.
            Dim req As Object = DirectCast(WebRequest.Create(url), HttpWebRequest)
            req.Method = "GET"
            ' GetResponse raises a WebException for a failed request or an error status, and the
            ' Catch at the end reports it.
            Using resp As WebResponse = req.GetResponse()
                Using reader As New StreamReader(resp.GetResponseStream())
                    Dim ws1 As Object = reader.ReadToEnd()
                    ' The body is treated as a bare JSON array. Wrapping it under the key Table1
                    ' lets JObject.Parse read it, and the array is then taken back out by that
                    ' key.
                    ws1 = "{""Table1"":" & ws1 & "}"
                    Dim objects As JObject = JObject.Parse(ws1)
                    Dim arrayJSON As JArray = objects("Table1")
                    ' Each row must have the columns PlaceofSupply, GSTPer, TaxableValue,
                    ' CessAmount and E_Commerce_GSTIN. Reading a column that is not there throws,
                    ' which stops the export at that row.
                    Dim dt As DataTable = JArrayToDataTable(arrayJSON)
                    dt.TableName = "Header"

                    ' The per-column widths set just below replace this width for columns A to G
                    ' and also size H and I.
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
                        ' UsedRange is evaluated before anything is written, so it covers only
                        ' content already on the sheet. Rows 2 to 4 get their font set explicitly
                        ' below.
                        .UsedRange.Font.Name = "Times New Roman"
                        .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)
                        .Cells(1, 1) = "Summary For B2CS(7)"
                        ' Each BorderAround call in this method draws a thin grey outline around a
                        ' single cell.
                        .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A1:A1").Font.Color = ColorTranslator.ToOle(Color.White)
                        .Range("A2:G2").Font.Size = 10
                        .Range("A2:G2").Font.Bold = True
                        .Range("A2:G2").Font.Name = "Times New Roman"
                        .Range("A2:G2").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                        .Range("A2:G2").Font.Color = ColorTranslator.ToOle(Color.White)

                        .Range("A3:G3").Font.Size = 11
                        .Range("A3:G3").Font.Bold = False
                        .Range("A3:G3").Font.Name = "Times New Roman"

                        .Range("A4:G4").Font.Size = 10
                        .Range("A4:G4").Font.Bold = True
                        .Range("A4:G4").Font.Name = "Times New Roman"
                        .Range("A4:G4").Interior.Color = ColorTranslator.ToOle(Color.LightSalmon)
                        .Range("A4:G4").Font.Color = ColorTranslator.ToOle(Color.Black)
                        ' These labels sit in row 2. The matching totals are written into row 3
                        ' directly beneath them after the loop.
                        .Cells(2, 5) = "Total Taxable Value"
                        .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 6) = "Total Cess"
                        .Cells(2, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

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
                        ' ik starts at the header row and is incremented before each write, so the
                        ' first record lands in row 5. With no records, only the headers and zero
                        ' totals are written.
                        Dim ik As Integer = 4
                        For Each dtRow As DataRow In dt.Rows
                            ik = ik + 1
                            ' DoEvents lets the form repaint and handle input between rows during
                            ' a long export.
                            System.Windows.Forms.Application.DoEvents()
                            .Cells(ik, 1).Value = "OE"
                            .Cells(ik, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(ik, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            ' Trim removes only leading and trailing double-quote characters, not
                            ' quotes inside the text.
                            .Cells(ik, 2).Value = dtRow("PlaceofSupply").ToString().Trim(""""c)
                            .Cells(ik, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(ik, 3).Value = ""
                            .Cells(ik, 3).NumberFormat = "0.00"
                            .Cells(ik, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(ik, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            ' Val reads the leading number of the text and gives 0 for non-numeric
                            ' text, and Format returns a string. For example, a value of 18
                            ' becomes "18.00".
                            .Cells(ik, 4).Value = Format(Val(dtRow("GSTPer")), "#0.00")
                            .Cells(ik, 4).NumberFormat = "0.00"
                            .Cells(ik, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(ik, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(ik, 5).Value = Format(Val(dtRow("TaxableValue")), "#0.00")
                            .Cells(ik, 5).NumberFormat = "0.00"
                            .Cells(ik, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(ik, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            ' Format returns a string that is converted back to Double when it is
                            ' added. Each row is therefore rounded to two decimals before summing:
                            ' 100.456 adds 100.46.
                            dtTotalTaxable = dtTotalTaxable + Format(Val(dtRow("TaxableValue")), "#0.00")
                            ' The cess total is built the same way, so it matches the rounded
                            ' figures shown in column F.
                            dtCess = dtCess + Format(Val(dtRow("CessAmount")), "#0.00")
                            .Cells(ik, 6).Value = Format(Val(dtRow("CessAmount")), "#0.00")
                            .Cells(ik, 6).NumberFormat = "0.00"
                            .Cells(ik, 7).Value = dtRow("E_Commerce_GSTIN").ToString().Trim(""""c)
                        Next

                        .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 5).NumberFormat = "0.00"
                        ' The total is the sum of the rounded row values, not of the raw service
                        ' values.
                        .Cells(3, 5).Value = dtTotalTaxable

                        .Cells(3, 6).NumberFormat = "0.00"
                        .Cells(3, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .Cells(3, 6).Value = dtCess
                    End With

                End Using
            End Using

        Catch ex As Exception
            ' Any failure, whether from the network, JSON parsing, a missing column or Excel,
            ' shows its message and ends the method. Rows already written stay on the sheet.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
