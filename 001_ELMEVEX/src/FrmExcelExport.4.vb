' Fills a caller-supplied Excel worksheet with a B2CS summary for the company and date range
' chosen on the form. A SQL condition fragment is built from the company tag and the two date
' pickers and passed as the only parameter to the ExportToB2CS procedure through the WovenService
' web service. The returned XML becomes a DataSet through GetDataSet: table 0 feeds the summary
' cells and table 1 feeds one detail row per record. The header block is written twice, and the
' second pass also writes the detail rows and the final taxable total.
Imports excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports DBNull = System.DBNull
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.Mail.MailAttachment
Imports ELMEVEX.WovenServ
Imports CrystalDecisions.CrystalReports.Engine

Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The worksheet must already exist. This method only writes into it, starting at A1, and
    ''' neither creates nor saves a workbook.
    ''' </summary>
    Private Sub Exportb2cs(ByRef ws As Excel.Worksheet)
        Try

            Dim strcondition As String = ""
            ' Holds the running sum of rounded taxable values from the detail rows. It becomes the
            ' final value of cell E3.
            Dim totinvoice As Double = 0
            Dim strXml As String


            Dim SummaryrDoc As XmlDocument
            Dim MasterService As New WovenServ.WovenService
            Dim Param(0) As WovenServ.SqlParameter
            Dim objds As New DataSet
            Dim objparam As New WovenServ.SqlParameter

            SummaryrDoc = New XmlDocument

            ' Val returns 0 for an empty or non-numeric tag, and then no company filter is added.
            ' For example, a tag of "12" appends " and  Sbh.Company_Id=12".
            If Val(TextBoxCompany.Tag) <> 0 Then strcondition = strcondition & " and  Sbh.Company_Id=" & CLng(Val(TextBoxCompany.Tag)).ToString
            ' Style 112 turns the bill date into a yyyymmdd string, so the between test compares
            ' strings. It orders correctly only if DtToYMD yields that same eight-digit shape.
            strcondition = strcondition & " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & modCommon.DtToYMD(DateTimePickerFromDate.Value) & "' and '" & modCommon.DtToYMD(DateTimePickerToDate.Value) & "'"


            ' Each fragment begins with " and ", so the whole condition travels as one string
            ' parameter and not as separate typed values.
            objparam.ParameterName = "@Strcond"
            objparam.DbType = WovenServ.DbType.String
            objparam.Value = strcondition


            Param(0) = objparam
            ' OuterXml serialises the service result so that GetDataSet can rebuild it as a local
            ' DataSet.
            strXml = MasterService.FillDatasetFromProcedure("ExportToB2CS", Param).OuterXml
            objds = GetDataSet(strXml, "")

            ' There are three early exits: no tables, an empty table 0, or a missing or empty
            ' table 1. In each case nothing has been written to the sheet yet, so it stays blank.
            If objds.Tables.Count <> 0 Then
                If objds.Tables(0).Rows.Count = 0 Then

                    Exit Sub

                End If
                If objds.Tables.Count < 2 OrElse objds.Tables(1).Rows.Count = 0 Then

                    Exit Sub

                End If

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
                    .UsedRange.Font.Name = "Times New Roman"
                    ' UsedRange covers only cells already in use when this line runs, so the white
                    ' fill does not reach cells written later.
                    .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                    .Cells(1, 1) = "Summary For B2CS(7)"
                    ' Weight 2 gives a thin border, and both a palette index and an explicit grey
                    ' are passed for its colour.
                    .Cells(1, 1).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))

                    .Range("A1:A1").Font.Bold = True
                    .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                    .Range("A2:G2").Font.Size = 10
                    .Range("A2:G2").Font.Bold = True
                    .Range("A2:G2").Font.Name = "Times New Roman"
                    .Range("A2:G2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A2:G2").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)


                    .Range("A3:G3").Font.Size = 11
                    .Range("A3:G3").Font.Bold = False
                    .Range("A3:G3").Font.Name = "Times New Roman"

                    .Range("A4:G4").Font.Size = 10
                    .Range("A4:G4").Font.Bold = True
                    .Range("A4:G4").Font.Name = "Times New Roman"
                    .Range("A4:G4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightSalmon)

                    .Range("A4:G4").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.Black)

                    .Cells(2, 5) = "Total Taxable Value"
                    .Cells(2, 5).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(3, 5).Value = Trim(objds.Tables(0).Rows(0)("Totalinvoice"))
                    .Cells(3, 6).HorizontalAlignment = excel.XlHAlign.xlHAlignRight


                    .Cells(2, 6) = "Total Cess"
                    .Cells(2, 6).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(3, 6).Value = Format(Val(objds.Tables(0).Rows(0)("CessAmount")), "#0.00")
                    .Cells(3, 6).NumberFormat = "0.00"
                    .Cells(3, 6).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                    'END SECTION 6 for B2CS

                    .Cells(4, 1) = "Type"
                    .Cells(4, 1).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(4, 2) = "Place Of Supply"
                    .Cells(4, 2).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(4, 3) = "Applicable % of Tax Rate"
                    .Cells(4, 3).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(4, 4) = "Rate"
                    .Cells(4, 4).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(4, 5) = "Taxable Value"
                    .Cells(3, 6).Value = Format(Val(objds.Tables(0).Rows(0)("Cess")), "#0.00")
                    .Cells(4, 5).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(4, 6) = "Cess Amount"
                    .Cells(4, 6).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                    .Cells(4, 7) = "E-Commerce GSTIN"
                    .Cells(4, 7).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))

                End With

            Else

                Exit Sub

            End If

            ' This second pass reapplies the same widths, fonts and header labels. Only this pass
            ' goes on to write the detail rows and the totals.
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
                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                .Cells(1, 1) = "Summary For B2CS(7)"
                .Cells(1, 1).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))

                .Range("A1:A1").Font.Bold = True
                .Range("A1:A1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                .Range("A1:A1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)

                .Range("A2:G2").Font.Size = 10
                .Range("A2:G2").Font.Bold = True
                .Range("A2:G2").Font.Name = "Times New Roman"
                .Range("A2:G2").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                .Range("A2:G2").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)


                .Range("A3:G3").Font.Size = 11
                .Range("A3:G3").Font.Bold = False
                .Range("A3:G3").Font.Name = "Times New Roman"

                .Range("A4:G4").Font.Size = 10
                .Range("A4:G4").Font.Bold = True
                .Range("A4:G4").Font.Name = "Times New Roman"
                .Range("A4:G4").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.LightSalmon)

                .Range("A4:G4").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.Black)

                .Cells(2, 5) = "Total Taxable Value"
                .Cells(2, 5).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))



                .Cells(2, 6) = "Total Cess"
                .Cells(2, 6).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))

                ' F3 keeps the cess amount from the first summary row, formatted to two decimals
                ' as text and shown right-aligned with a 0.00 format.
                .Cells(3, 6).Value = Format(Val(objds.Tables(0).Rows(0)("CessAmount")), "#0.00")

                .Cells(3, 6).NumberFormat = "0.00"
                .Cells(3, 6).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                'END SECTION 6 for B2CS

                .Cells(4, 1) = "Type"
                .Cells(4, 1).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                .Cells(4, 2) = "Place Of Supply"
                .Cells(4, 2).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                .Cells(4, 3) = "Applicable % of Tax Rate"
                .Cells(4, 3).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                .Cells(4, 4) = "Rate"
                .Cells(4, 4).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                .Cells(4, 5) = "Taxable Value"
                .Cells(4, 5).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                .Cells(4, 6) = "Cess Amount"
                .Cells(4, 6).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                .Cells(4, 7) = "E-Commerce GSTIN"
                .Cells(4, 7).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))

                ' The counter starts at 4, the header row, so the first detail record lands on row
                ' 5.
                Dim i As Integer
                i = 4
                ' Detail rows are written only when there are exactly two tables. If a third table
                ' came back, this block would be skipped and only headers and totals would appear.
                If objds.Tables.Count = 2 Then


                    Dim row As DataRow
                    For Each row In objds.Tables(1).Rows
                        i = i + 1
                        ' DoEvents lets the form repaint and handle input during a long loop of
                        ' COM cell writes.
                        Application.DoEvents()
                        ' Every detail row gets the fixed type "OE", centred in column A.
                        .Cells(i, 1).Value = "OE"
                        .Cells(i, 1).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                        .Cells(i, 1).HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
                        .Cells(i, 2).Value = row("PlaceofSupply")
                        .Cells(i, 2).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                        ' The applicable-percentage column is left empty but still formatted and
                        ' bordered. The cess column (F) gets no value for each row.
                        .Cells(i, 3).Value = ""
                        .Cells(i, 3).NumberFormat = "0.00"
                        .Cells(i, 3).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                        .Cells(i, 3).HorizontalAlignment = excel.XlHAlign.xlHAlignCenter
                        ' Val then Format turns the database value into a two-decimal string, so a
                        ' null or non-numeric value becomes "0.00".
                        .Cells(i, 4).Value = Format(Val(row("GSTPer")), "#0.00")
                        .Cells(i, 4).NumberFormat = "0.00"
                        .Cells(i, 4).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                        .Cells(i, 4).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                        .Cells(i, 5).Value = Format(Val(row("TaxableValue")), "#0.00")
                        .Cells(i, 5).NumberFormat = "0.00"
                        .Cells(i, 5).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))
                        .Cells(i, 5).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                        ' The formatted string is added to a Double, so the total sums values
                        ' already rounded to two places. For example, 100.456 and 50.004 add up as
                        ' 100.46 + 50.00 = 150.46.
                        totinvoice = totinvoice + Format(Val(row("TaxableValue")), "#0.00")
                        ' The GSTIN is copied as returned, with no border or alignment, unlike the
                        ' other columns.
                        .Cells(i, 7).Value = row("E_Commerce_GSTIN")
                    Next
                End If

                .Cells(2, 5).BorderAround(, Weight:=2, ColorIndex:=48, Color:=RGB(156, 156, 156))



                ' The total is written after the loop so that it covers every detail row. With no
                ' detail rows it is 0.
                .Cells(3, 5).HorizontalAlignment = excel.XlHAlign.xlHAlignRight
                .Cells(3, 5).NumberFormat = "0.00"
                .Cells(3, 5).Value = totinvoice

            End With

        Catch ex As Exception
            ' Any failure, including an Excel COM error, is shown in a message box and swallowed.
            ' The caller gets no signal, and the sheet may be left partly filled.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
End Namespace
