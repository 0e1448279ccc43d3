' Builds an HSN summary worksheet in Excel from figures fetched from a web service. One method
' builds a GET request carrying sales-bill and return date filters for the chosen range and
' company. It parses the JSON reply into a header table and a detail table, then writes a styled
' summary block and one row per detail record into the worksheet passed in. Running totals build
' up during the detail loop and go into row 3 only after it finishes. Any exception ends the
' export with a message box, leaving whatever cells were already written.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.SqlServer
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports System.Web
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ELMEVEX.WovenServ
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills the worksheet in a fixed layout: row 1 title, row 2 summary captions, row 3 summary
    ''' values, row 4 detail captions, and detail rows from row 5 down. O1 to O7 are local running
    ''' totals that start at zero on each call, so a second export does not carry totals over.
    ''' </summary>
    Private Sub ExporttoHSN(ByRef ws As Excel.Worksheet)
        Dim i As Long = 0
        Dim O1 As Decimal = 0
        Dim O2 As Decimal = 0
        Dim O3 As Decimal = 0
        Dim O4 As Decimal = 0
        Dim O5 As Decimal = 0
        Dim O6 As Decimal = 0
        Dim O7 As Decimal = 0

        Try
            Dim s As New System.Xml.XmlDocument
            Dim w As New WovenServ.WovenService
            Dim bs1 As New WovenServ.SqlParameter
            Dim bs2 As New WovenServ.SqlParameter
            Dim bs As String = "API"
            Dim ap As String = ""

            Dim ws1 As New WovenService
            Dim refid1 As String = ""
            Dim refid2 As String = ""
            ' Sales filter: the bill date is turned into SQL Server style 112 text (yyyymmdd) and
            ' compared as a string, so the DtToYMD output must use that same eight-digit form for
            ' BETWEEN to order dates correctly. Val turns the company id into a number, giving 0
            ' when it is not numeric.
            refid1 = "  CONVERT(VARCHAR(10),SBH.Sales_Bill_Date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' And Sbh.Company_id = " & Val(gblCompDet.CompanyId) & ""
            ' Return filter for the same range and company; its leading " / " means that, once
            ' appended to refid1, the two filters sit in the URL separated by a slash.
            refid2 = " /  CONVERT(VARCHAR(10),Return_date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' And Sbh.Company_id = " & Val(gblCompDet.CompanyId) & ""
            Dim bss As Object = ""
            ' Host is not declared in this method, so the value read from the application settings
            ' is also what any other code reading Host sees afterward.
            Host = My.Settings.Host.ToString()

            ap = "" & Host & "/GetExportToHSN/" & refid1 & refid2 & ""

            ' request is typed Object, so Method and GetResponse are late-bound calls, which
            ' Option Strict Off allows.
            Dim request As Object = DirectCast(HttpWebRequest.Create(ap), HttpWebRequest)

            request.Method = "Get"
            ' The Using blocks close the response and reader even when parsing or writing throws
            ' inside them.
            Using response As WebResponse = request.GetResponse
                Using rd As New StreamReader(response.GetResponseStream)
                    Dim result4 As Object = rd.ReadToEnd()
                    ' The reply must be a JSON object; anything else makes Parse throw, which ends
                    ' in the message box below.
                    Dim results As JObject = JObject.Parse(result4)

                    ' result1 feeds the header table, which supplies only the row 3 count cell,
                    ' and result2 feeds the detail rows.
                    Dim result1 As Newtonsoft.Json.Linq.JArray = CType(results("result1"), Newtonsoft.Json.Linq.JArray)
                    Dim result2 As Newtonsoft.Json.Linq.JArray = CType(results("result2"), Newtonsoft.Json.Linq.JArray)

                    Dim dt1 As DataTable = JArrayToDataTable(result1)
                    Dim dt2 As DataTable = JArrayToDataTable(result2)
                    dt1.TableName = "Header"
                    dt2.TableName = "Detail"

                    ' Columns A to N all get width 28 first; columns 1 to 8 are then narrowed or
                    ' widened, so columns 9 to 14 keep 28.
                    ws.Columns("A:N").ColumnWidth = 28

                    With ws
                        .Columns(1).columnwidth = 15
                        .Columns(2).columnwidth = 20
                        .Columns(3).columnwidth = 20
                        .Columns(4).columnwidth = 24
                        .Columns(5).columnwidth = 24
                        .Columns(6).columnwidth = 20
                        .Columns(7).columnwidth = 24
                        .Columns(8).columnwidth = 24

                        ' UsedRange covers only cells already in use when this runs, which on a
                        ' fresh sheet is just A1, so later rows do not get this font or the white
                        ' fill from here.
                        .UsedRange.Font.Name = "Times New Roman"
                        .usedrange.interior.color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)

                        .Cells(1, 1) = "Summary For HSN(12)"
                        ' BorderAround arguments: line style left at its default, thin weight,
                        ' colour index 48, and an explicit grey RGB colour.
                        .cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Range("A1:A1").Font.Bold = True
                        .Range("A1:A1").interior.color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A1:A1").font.color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        ' Rows 2 to 4 are styled across A to K, the eleven columns the captions
                        ' and data use. Row 2 gets steel-blue captions, row 3 plain totals, row 4
                        ' salmon detail captions.
                        .Range("A2:K2").Font.Size = 10
                        .Range("A2:K2").Font.Bold = True
                        .Range("A2:K2").Font.Name = "Times New Roman"
                        .Range("A2:K2").Font.Bold = True

                        .Range("A2:K2").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                        .Range("A2:K2").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

                        .Range("A3:K3").Font.Size = 11
                        .Range("A3:K3").Font.Bold = False
                        .Range("A3:K3").Font.Name = "Times New Roman"

                        .Range("A4:K4").Font.Size = 10
                        .Range("A4:K4").Font.Bold = True
                        .Range("A4:K4").Font.Name = "Times New Roman"
                        .Range("A4:K4").Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)
                        .Range("A4:K4").Font.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

                        .Cells(2, 1) = "No. of HSN"
                        .cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' The count cell shows Val of Category_Id from the first header row. If
                        ' the header table has no rows, Rows(0) throws and the catch reports it
                        ' before any detail row is written.
                        .cells(3, 1).Value = Val(dt1.Rows(0).Item("Category_Id"))
                        .cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter


                        .Cells(2, 5) = "Total Value"
                        .cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ' Total cells are formatted here and again after the loop, where every
                        ' total cell gets its alignment and number format.
                        .cells(3, 5).NumberFormat = "0.00"
                        .cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(2, 7) = "Total Taxable Value"
                        .cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        .Cells(2, 8) = "Total Integrated Tax"
                        .cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 9) = "Total Central Tax"
                        .cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 10) = "Total State/UT Tax"
                        .cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(2, 11) = "Total Cess"
                        .cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .cells(3, 11).NumberFormat = "0.00"
                        .cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                        .Cells(4, 1) = "HSN"
                        .cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 2) = "Description"
                        .cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 3) = "UQC"
                        .cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 4) = "Total Quantity"
                        .cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 5) = "Total Value"
                        .cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 6) = "Rate"
                        .cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 7) = "Taxable Value"
                        .cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 8) = "Integrated Tax Amount"
                        .cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 9) = "Central Tax Amount"
                        .cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 10) = "State/UT Tax Amount"
                        .cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(4, 11) = "Cess Amount"
                        .cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' a4 is the row cursor. It starts on the caption row and is incremented
                        ' before each write, so n detail records fill rows 5 to 4+n.
                        Dim a4 As Integer = 4

                        For Each dtr As DataRow In dt2.Rows
                            a4 += 1
                            ' DoEvents lets the form process pending messages, such as repaints,
                            ' while many rows are written through Excel.
                            System.Windows.Forms.Application.DoEvents()


                            ' Trim(Chr(34)) removes double-quote characters only at the start and
                            ' end of the value, so quoted text from the reply is written without
                            ' its quotes.
                            .cells(a4, 1).Value = dtr("PHSNCode").ToString.Trim(Chr(34))
                            .cells(a4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter


                            .cells(a4, 2).Value = dtr("Description").ToString.Trim(Chr(34))
                            .cells(a4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 3).Value = dtr("UQC").ToString.Trim(Chr(34))
                            .cells(a4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                            ' Val reads the leading number, giving 0 for non-numeric text. Format
                            ' then gives two-decimal text, e.g. 3.456 becomes "3.46". The cell
                            ' number format controls how Excel shows it.
                            .cells(a4, 4).Value = Format(Val(dtr("Qty")), "#0.00")
                            .cells(a4, 4).NumberFormat = "0.00"
                            .cells(a4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            Dim value As Decimal
                            ' TryParse uses the current culture. When Net_Amount does not parse,
                            ' column 5 stays empty without a border and O1 is unchanged, so Total
                            ' Value sums only parseable amounts.
                            If Decimal.TryParse(dtr("Net_Amount").ToString(), value) Then
                                .cells(a4, 5).Value = value
                                .cells(a4, 5).NumberFormat = "0.00"
                                ' This border passes the automatic colour index where the other
                                ' cells pass 48.
                                .cells(a4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, Excel.XlColorIndex.xlColorIndexAutomatic, RGB(156, 156, 156))
                                .cells(a4, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                                O1 += value
                            End If


                            ' The rate is shown per row only; no total is kept for it, nor for
                            ' quantity.
                            .cells(a4, 6).Value = Format(Val(dtr("GSTPER")), "#0.00")
                            .cells(a4, 6).NumberFormat = "0.00"
                            .cells(a4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            .cells(a4, 7).Value = Format(Val(dtr("TaxableValue")), "#0.00")
                            .cells(a4, 7).NumberFormat = "0.00"
                            .cells(a4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' Each total adds the row's rounded two-decimal text, which Option
                            ' Strict Off converts back to Decimal. Rows of 10.004 and 10.004
                            ' therefore add as 10.00 + 10.00 = 20.00, not 20.008 rounded to 20.01.
                            O2 += Format(Val(dtr("TaxableValue")), "#0.00")

                            .cells(a4, 8).Value = Format(Val(dtr("igst")), "#0.00")
                            .cells(a4, 8).NumberFormat = "0.00"
                            .cells(a4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            O3 += Format(Val(dtr("igst")), "#0.00")

                            .cells(a4, 9).Value = Format(Val(dtr("cgst")), "#0.00")
                            .cells(a4, 9).NumberFormat = "0.00"
                            .cells(a4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            O4 += Format(Val(dtr("cgst")), "#0.00")

                            ' The SGST cell takes the raw value from the reply without Val or
                            ' Format, while O5 adds the Val-and-rounded form. The cell can
                            ' therefore show more precision than the total uses, or text that
                            ' counted as 0.
                            .cells(a4, 10).Value = dtr("SGST")
                            .cells(a4, 10).NumberFormat = "0.00"
                            .cells(a4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            O5 += Format(Val(dtr("SGST")), "#0.00")

                            ' ExciseAmt goes into the Cess column, and O7 gives its total in row 3
                            ' column 11.
                            .cells(a4, 11).Value = dtr("ExciseAmt")
                            .cells(a4, 11).NumberFormat = "0.00"
                            .cells(a4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .cells(a4, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            O7 += Format(Val(dtr("ExciseAmt")), "#0.00")
                        Next dtr

                        ' Totals are written after the loop so they cover every detail row: O1 to
                        ' column 5, O2 to 7, O3 to 8, O4 to 9, O5 to 10 and O7 to 11. Columns 4
                        ' and 6 have no total.
                        .cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .cells(3, 5).NumberFormat = "0.00"
                        .cells(3, 5).Value = O1

                        .cells(2, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .cells(3, 7).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .cells(3, 7).NumberFormat = "0.00"
                        .cells(3, 7).Value = O2
                        .cells(2, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .cells(3, 8).NumberFormat = "0.00"
                        .cells(3, 8).Value = O3
                        .cells(2, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .cells(3, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .cells(3, 9).NumberFormat = "0.00"
                        .cells(3, 9).Value = O4
                        .cells(2, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .cells(3, 10).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .cells(3, 10).NumberFormat = "0.00"
                        .cells(3, 10).Value = O5

                        .cells(2, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .cells(3, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        .cells(3, 11).NumberFormat = "0.00"
                        .cells(3, 11).Value = O7

                    End With
                End Using
            End Using

        Catch ex1 As Exception
            ' Network, JSON, missing-column and Excel errors all end up here. The method returns
            ' normally after the message, so the caller goes on with the partly filled sheet.
            MsgBox(ex1.Message, MsgBoxStyle.Critical)

        End Try
    End Sub
End Class
End Namespace
