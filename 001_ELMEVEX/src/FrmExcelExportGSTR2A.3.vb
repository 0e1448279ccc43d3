' Builds an Excel export of purchase invoices for the form's selected date range and current
' company, with the data supplied by a web API instead of a direct database query. The API
' response holds two JSON arrays: the first gives a one-row summary and the second gives one row
' per invoice line. Both arrays are turned into DataTables and written into the worksheet in a
' fixed layout. Row 1 holds the title, row 2 the summary labels, row 3 the summary values, row 4
' the column headings, and detail rows start at row 5. The taxable-value total is added up during
' the detail loop and written into the summary row only after the loop ends.
Option Explicit On
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net
Imports System.Web.UI.WebControls
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills columns A to M of the given worksheet, starting at row 1, and overwrites anything
    ''' already in those cells. Any failure is reported in a message box rather than passed to the
    ''' caller.
    ''' </summary>
    Private Sub Exportb2b(ByRef ws As Excel.Worksheet)
        'Summary For b2b,SEZ,DE(4A,4B,6B,6C)
        Dim TotalTaxableAmount As Double = 0
        Try
            Dim i As Integer
            Dim ds As New DataSet
            Dim sSQL As String
            Dim dt As DataTable = Nothing
            Dim WovenSev As New WovenServ.WovenService
            ' The date bounds are compared as text against CONVERT style 112, which is SQL
            ' Server's yyyymmdd form. DtToYMD therefore has to produce the same digit order, or
            ' the BETWEEN comparison will not match the right dates. The company filter uses the
            ' global company id.
            Dim fieldcondition As String = " And CONVERT(VARCHAR(10),PBH.PurInvDate,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and Pbh.Company_id=" & gblCompId
            Dim _Arr As WovenServ.SqlParameter() = Nothing
            Dim sqlparam As New WovenServ.SqlParameter
            Dim strtype As String = "API"
            Dim Msg As String = Nothing
            Dim wsp As New WovenServ.WovenService


            Dim ApiUrl As String = ""

            Dim data As String = ""
            Dim Req As WebRequest
            Dim GetData As String = ""
            ' Host is read from the application settings. The endpoint name and then the whole
            ' filter text, with its spaces, quotes and equals signs, are appended directly to form
            ' the request path.
            Host = My.Settings.Host.ToString()
            ApiUrl = Host & "/GetGSTR2AExportB2b/" & fieldcondition
            Req = WebRequest.Create(ApiUrl)
            Req.Method = "GET"
            Dim json As Object
            ' Both the response and the reader are in Using blocks, so they are disposed even when
            ' the Exit Sub below or an exception leaves the block early.
            Using Resp As WebResponse = Req.GetResponse
                Using Reader As StreamReader = New StreamReader(Resp.GetResponseStream())
                    ' json is declared as Object but holds the response text as a string, which
                    ' JObject.Parse then receives through late binding.
                    json = Reader.ReadToEnd()

                    Dim jsonObj As JObject = JObject.Parse(json)
                    ' result1 is read as the summary array and result2 as the invoice detail
                    ' array. Only the first row of the summary table is used further down.
                    Dim result1 As JArray = jsonObj("result1")
                    Dim result2 As JArray = jsonObj("result2")

                    Dim dataTable As DataTable = JArrayToDataTable(result1)

                    Dim dataTable1 As DataTable = JArrayToDataTable(result2)


                    dataTable.TableName = "Header"
                    dataTable1.TableName = "Detail"


                    With ws
                        ' All thirteen columns first get width 28, and then each column is set one
                        ' by one below. Only columns 3, 6 and 7 end up narrower.
                        .Columns("A:M").ColumnWidth = 28


                        With ws
                            ' UsedRange covers only the cells already in use at this moment. Rows
                            ' 2 to 4 get their fonts set explicitly below; the detail rows are
                            ' never given a font here.
                            .UsedRange.Font.Name = "Times New Roman"
                            .UsedRange.Interior.Color = ColorTranslator.ToWin32(System.Drawing.Color.White)
                            .Columns(1).ColumnWidth = 28
                            .Columns(2).ColumnWidth = 28
                            .Columns(3).ColumnWidth = 18
                            .Columns(4).ColumnWidth = 28
                            .Columns(5).ColumnWidth = 28
                            .Columns(6).ColumnWidth = 15
                            .Columns(7).ColumnWidth = 15
                            .Columns(8).ColumnWidth = 28
                            .Columns(9).ColumnWidth = 28
                            .Columns(10).ColumnWidth = 28
                            .Columns(11).ColumnWidth = 28
                            .Columns(12).ColumnWidth = 28
                            .Columns(13).ColumnWidth = 28

                            .Cells(1, 1) = "Summary For B2B,SEZ,DE(4A,4B,6B,6C)"
                            ' Draws a thin gray box around the cell. The same BorderAround call is
                            ' repeated for every heading cell and for most of the detail cells.
                            .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Range("A1:A1").Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                            .Range("A1:A1").Font.Color = ColorTranslator.ToOle(System.Drawing.Color.White)

                            .Range("A2:M2").Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.SteelBlue)
                            .Range("A2:M2").Font.Color = ColorTranslator.ToOle(System.Drawing.Color.White)
                            .Range("A2:M2").Font.Size = 10
                            .Range("A2:M2").Font.Bold = True
                            .Range("A2:M2").Font.Name = "Times New Roman"

                            .Range("A3:M3").Font.Size = 11
                            .Range("A3:M3").Font.Bold = False
                            .Range("A3:M3").Font.Name = "Times New Roman"

                            .Range("A4:M4").Font.Size = 10
                            .Range("A4:M4").Font.Bold = True
                            .Range("A4:M4").Font.Name = "Times New Roman"

                            .Range("A4:M4").Font.Color = ColorTranslator.ToOle(System.Drawing.Color.Black)
                            .Range("A4:M4").Interior.Color = ColorTranslator.ToOle(System.Drawing.Color.LightSalmon)


                            .Cells(2, 1) = "No.of Recipients"
                            .Cells(2, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            ' Reads the first summary row. If result1 is empty, Rows(0) throws,
                            ' the Catch block shows the error, and the sheet is left holding only
                            ' the formatting and title written so far.
                            .Cells(3, 1).Value = Trim(dataTable.Rows(0)("TotalRecipients"))
                            .Cells(3, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                            .Cells(2, 3) = "No. of Invoices"
                            .Cells(2, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(3, 3).Value = Trim(dataTable.Rows(0)("Totalinvoice"))
                            .Cells(3, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                            .Cells(2, 5) = "Total Invoice Value "
                            .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                            ' Val takes the leading numeric part of the value, and Format then
                            ' turns it into text with two decimals. For example, 1234.5 becomes
                            ' "1234.50".
                            .Cells(3, 5).Value = Format(Val(dataTable.Rows(0)("TotalValue")), "#0.00")
                            .Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                            .Cells(2, 13) = "Total Cess"
                            .Cells(2, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                            .Cells(3, 13).Value = Format(Val(dataTable.Rows(0)("CessAmount")), "#0.00")
                            .Cells(3, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                            .Cells(4, 1) = "GSTIN/UIN of Recipient"
                            .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 2) = "Receiver Name"
                            .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                            .Cells(4, 3) = "Invoice Number"
                            .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(4, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                            .Cells(4, 4) = "Invoice date"
                            .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 5) = "Invoice Value"
                            .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 6) = "Place Of Supply"
                            .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 7) = "Reverse Charge"
                            .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 8) = "Applicable % of Tax Rate"
                            .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 9) = "Invoice Type"
                            .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 10) = "E-Commerce GSTIN"
                            .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 11) = "Rate"
                            .Cells(4, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 12) = "Taxable Value"
                            .Cells(4, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(4, 13) = "Cess Amount"
                            .Cells(4, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            ' k starts at 4 and is incremented before each write, so the first
                            ' invoice lands on row 5, directly under the headings.
                            Dim k As Integer = 4
                            For Each row As DataRow In dataTable1.Rows
                                k = k + 1
                                ' DoEvents lets the form repaint and handle queued events between
                                ' rows, because each cell write is a separate call to Excel.
                                System.Windows.Forms.Application.DoEvents()

                                ' Trim(Chr(34)) removes only leading and trailing double-quote
                                ' characters. For example, "ABC" wrapped in quotes becomes ABC,
                                ' while quotes inside the text are kept.
                                .Cells(k, 1).Value = row("GSTNo").ToString().Trim(Chr(34))
                                .Cells(k, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft


                                .Cells(k, 2).Value = row("Receiver_Name").ToString().Trim(Chr(34))
                                .Cells(k, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                                ' The invoice number is assigned through Formula rather than
                                ' Value. Excel treats the text as a typed entry, so a value
                                ' starting with "=" would be evaluated and a purely numeric number
                                ' would be stored as a number.
                                .Cells(k, 3).Formula = row("Invoice_No").ToString().Trim(Chr(34))
                                .Cells(k, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter


                                ' The date arrives as text. The dd-mmm-yy format changes the
                                ' display only if Excel has recognised that text as a date.
                                .Cells(k, 4).Value = Trim(row("PurInvDate")).ToString.Trim(Chr(34))
                                .Cells(k, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                                .Cells(k, 4).NumberFormat = "dd-mmm-yy"


                                .Cells(k, 5).Value = Format(Val(row("Net_Amount")), "#0.00")
                                .Cells(k, 5).NumberFormat = "0.00"
                                .Cells(k, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                                .Cells(k, 6).Value = Trim(row("PlaceofSupply")).ToString.Trim(Chr(34))
                                .Cells(k, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                                .Cells(k, 7).Value = row("ReverseCharge").ToString().Trim(Chr(34))
                                .Cells(k, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                                ' The "Applicable % of Tax Rate" column is left blank on every
                                ' row, but it still gets a border.
                                .Cells(k, 8).Value = ""
                                .Cells(k, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                                .Cells(k, 9).Value = row("Invoice_Type").ToString().Trim(Chr(34))
                                .Cells(k, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                                .Cells(k, 10).Value = row("E_Commerce_GSTIN").ToString().Trim(Chr(34))
                                ' Column 10 is marked as text format and, unlike the other detail
                                ' columns, gets no border or alignment.
                                .Cells(k, 10).NumberFormat = "@"


                                .Cells(k, 11).Value = Format(Val(row("GSTPer")), "#0.00")
                                .Cells(k, 11).NumberFormat = "0.00"
                                .Cells(k, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 11).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                                .Cells(k, 12).Value = Format(Val(row("TaxableValue")), "#0.00")
                                .Cells(k, 12).NumberFormat = "0.00"
                                .Cells(k, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                                ' The Format result is a two-decimal string that is converted back
                                ' to a number when it is added. The running total is therefore the
                                ' sum of the rounded values shown in column 12. For example, rows
                                ' of 100.456 and 50.004 add 100.46 and 50.00, giving 150.46.
                                TotalTaxableAmount += Format(Val(row("TaxableValue")), "#0.00")


                                .Cells(k, 13).Value = Format(Val(row("ExciseAmt")), "#0.00")
                                .Cells(k, 13).NumberFormat = "0.00"
                                .Cells(k, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                                .Cells(k, 13).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            Next

                            ' The total is written after the loop because it is only known once
                            ' every detail row has been added. An empty detail array leaves it at
                            ' 0.
                            .Cells(2, 12) = "Total Taxable Value"
                            .Cells(2, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(3, 12).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                            .Cells(3, 12).NumberFormat = "0.00"
                            ' TotalTaxableAmount is assigned as a Double, so this cell holds a
                            ' true number, unlike the formatted strings written to the other
                            ' summary cells.
                            .Cells(3, 12).Value = TotalTaxableAmount
                        End With

                    End With

                    ' Leaves the method from inside both Using blocks, which still dispose the
                    ' reader and the response on the way out.
                    Exit Sub
                End Using
            End Using

        Catch ex As Exception
            ' Web, JSON, missing-column and Excel errors all end up here. The method then returns
            ' normally, and the worksheet may be only partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
End Class
End Namespace
