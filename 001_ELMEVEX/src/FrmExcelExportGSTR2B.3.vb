' Fills the worksheet held in ws with a B2C sales export for the date range picked on the form,
' optionally limited to one company. Exportb2C builds a text filter from the form controls and
' passes it as the single parameter of the ExportToB2C stored procedure through the WovenService
' web service. The XML result is turned back into a DataSet with GetDataSet. Table 0 supplies the
' summary figures in rows 1 to 3 and the column headings in row 4. Table 1, when present, supplies
' one detail row per record from row 5 down.
Imports System.Xml
Imports ELMEVEX.WovenServ
Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the B2C sheet in two layouts: header only when the DataSet has fewer than two tables,
    ''' or header plus detail rows and a taxable-value total. Any exception from the service call,
    ''' the XML conversion, a missing column or Excel is caught at the end and shown in a message
    ''' box, and cells already written stay on the sheet.
    ''' </summary>
    Private Sub Exportb2C()
        ' Running sum of the per-row taxable values, written to cell (3,10) after the detail loop,
        ' so it covers only the rows actually exported.
        Dim TaxableValue As Double = 0
        Try
            Dim Str = "" : Dim s As String = ""
            Dim xmlDocument As XmlDocument = New XmlDocument
            Dim ObjSqlConnection As WovenServ.WovenService = New WovenServ.WovenService
            Dim ds As DataSet = New DataSet
            ' An array with one slot, because the procedure takes only the @Strcond filter text.
            Dim sqlParameters(0) As WovenServ.SqlParameter

            sqlParameters(0) = New WovenServ.SqlParameter

            ' Val yields 0 for a zero or non-numeric Tag, so in those cases no company condition
            ' is added and all companies are included.
            If Val(TextBoxCompany.Tag) <> 0 Then
                Str += " and  Sbh.Company_Id=" + TextBoxCompany.Tag.ToString
            End If
            ' Each piece starts with " and ", so Str is a chain of extra conditions. The bill date
            ' is converted to style 112 text (yyyymmdd), so BETWEEN compares strings. It works as
            ' a date range only when DtToYMD returns the same eight-digit form, e.g. '20240401' to
            ' '20240430'.
            Str += " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between " + "'" + DtToYMD(DateTimePickerFromDate.Value) + "'" + " and " + "'" + DtToYMD(DateTimePickerToDate.Value) + "'"
            With sqlParameters(0)
                .ParameterName = "@Strcond"
                .DbType = WovenServ.DbType.String
                .Value = Str
            End With
            ' The service result is serialized to XML text, and GetDataSet rebuilds the tables
            ' from it. Table indexes 0 and 1 below depend on the order in which the procedure
            ' returns its result sets.
            s = ObjSqlConnection.FillDatasetFromProcedure("ExportToB2C", sqlParameters).OuterXml
            ds = GetDataSet(s, "")

            ' Both branches read ds.Tables(0).Rows(0), so even the header-only layout needs at
            ' least one summary table with one row. Otherwise the exception goes to the Catch.
            If ds.Tables.Count < 2 Then
                ' The whole block A:K is set to 28 first, and the lines below then narrow columns
                ' 2, 3, 6 and 7 and restate the rest.
                ws.Columns("A:K").ColumnWidth = 28
                With ws
                    ' UsedRange is taken at this moment, so the font and white fill reach only
                    ' cells already in use. Cells written later get their look from the explicit
                    ' row ranges and cell settings below.
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .Columns(1).ColumnWidth = 28
                    .Columns(2).ColumnWidth = 15
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 28
                    .Columns(5).ColumnWidth = 28
                    .Columns(6).ColumnWidth = 15
                    .Columns(7).ColumnWidth = 15
                    .Columns(8).ColumnWidth = 28
                    .Columns(9).ColumnWidth = 28
                    .Columns(10).ColumnWidth = 28
                    .Columns(11).ColumnWidth = 28
                    .Cells(1, 1) = "Summary For B2C(4)"
                    ' BorderAround with weight 2 draws a thin box around the cell, coloured with
                    ' the grey RGB(156,156,156). The same call is repeated for every label,
                    ' heading and data cell.
                    .Cells(1, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' Row 2 holds bold summary labels, row 3 holds their plain values at size 11,
                    ' and row 4 holds bold column headings.
                    .Range("A2:K2").Font.Size = 10
                    .Range("A2:K2").Font.Bold = True
                    .Range("A2:K2").Font.Name = "Times New Roman"
                    .Range("A3:K3").Font.Size = 11
                    .Range("A3:K3").Font.Bold = False
                    .Range("A3:K3").Font.Name = "Times New Roman"
                    .Range("A4:K4").Font.Size = 10
                    .Range("A4:K4").Font.Bold = True
                    .Range("A4:K4").Font.Name = "Times New Roman"
                    .Cells(2, 1) = "NO. OF RECIPIENTS"
                    .Cells(2, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' Alignment -4108 is the Excel centre constant. -4152 below is right and -4131
                    ' is left.
                    .Cells(3, 1).Value = Trim(ds.Tables(0).Rows(0).Item("TotalRecipients"))
                    .Cells(3, 1).HorizontalAlignment = -4108
                    .Cells(2, 2) = "NO.OF INVOICE"
                    .Cells(2, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Totalinvoice"))
                    .Cells(3, 2).HorizontalAlignment = -4108
                    .Cells(2, 4) = "TOTAL INVOICE VALUE "
                    .Cells(2, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' Val turns the field into a number and Format rounds it to two decimals as
                    ' text, e.g. 1234.5 becomes "1234.50".
                    .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                    .Cells(3, 4).HorizontalAlignment = -4152
                    .Cells(2, 11) = "TOTAL CESS"
                    .Cells(2, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                    .Cells(3, 11).HorizontalAlignment = -4152
                    .Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                    .Cells(4, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 2) = "INVOICE NO"
                    .Cells(4, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = -4152
                    .Cells(4, 3) = "INVOICE DATE"
                    .Cells(4, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 4) = "INVOICE VALUE"
                    .Cells(4, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "PLACE OF SUPPLY"
                    .Cells(4, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "REVERSE CHARGE"
                    .Cells(4, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 7) = "INVOICE TYPE"
                    .Cells(4, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 8) = "E-COMMERCE GSTIN"
                    .Cells(4, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 9) = "RATE"
                    .Cells(4, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 10) = "TAXABLE VALUE"
                    .Cells(4, 10).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 11) = "CESS AMOUNT"
                    .Cells(4, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                End With
            Else
                ' This branch repeats the header-only layout exactly, then adds the detail rows. A
                ' change to the header has to be made in both branches.
                ws.Columns("A:K").ColumnWidth = 28
                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .Columns(1).ColumnWidth = 28
                    .Columns(2).ColumnWidth = 15
                    .Columns(3).ColumnWidth = 18
                    .Columns(4).ColumnWidth = 28
                    .Columns(5).ColumnWidth = 28
                    .Columns(6).ColumnWidth = 15
                    .Columns(7).ColumnWidth = 15
                    .Columns(8).ColumnWidth = 28
                    .Columns(9).ColumnWidth = 28
                    .Columns(10).ColumnWidth = 28
                    .Columns(11).ColumnWidth = 28
                    .Cells(1, 1) = "Summary For B2C(4)"
                    .Cells(1, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Range("A2:K2").Font.Size = 10
                    .Range("A2:K2").Font.Bold = True
                    .Range("A2:K2").Font.Name = "Times New Roman"
                    .Range("A3:K3").Font.Size = 11
                    .Range("A3:K3").Font.Bold = False
                    .Range("A3:K3").Font.Name = "Times New Roman"
                    .Range("A4:K4").Font.Size = 10
                    .Range("A4:K4").Font.Bold = True
                    .Range("A4:K4").Font.Name = "Times New Roman"
                    .Cells(2, 1) = "NO. OF RECIPIENTS"
                    .Cells(2, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(3, 1).Value = Trim(ds.Tables(0).Rows(0).Item("TotalRecipients"))
                    .Cells(3, 1).HorizontalAlignment = -4108
                    .Cells(2, 2) = "NO.OF INVOICE"
                    .Cells(2, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Totalinvoice"))
                    .Cells(3, 2).HorizontalAlignment = -4108
                    .Cells(2, 4) = "TOTAL INVOICE VALUE "
                    .Cells(2, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(3, 4).Value = Format(Val(ds.Tables(0).Rows(0).Item("TotalValue")), "#0.00")
                    .Cells(3, 4).HorizontalAlignment = -4152
                    .Cells(2, 11) = "TOTAL CESS"
                    .Cells(2, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(3, 11).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                    .Cells(3, 11).HorizontalAlignment = -4152
                    .Cells(4, 1) = "GSTIN/UIN RECIPIENTS"
                    .Cells(4, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 2) = "INVOICE NO"
                    .Cells(4, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 2).HorizontalAlignment = -4152
                    .Cells(4, 3) = "INVOICE DATE"
                    .Cells(4, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 4) = "INVOICE VALUE"
                    .Cells(4, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 5) = "PLACE OF SUPPLY"
                    .Cells(4, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 6) = "REVERSE CHARGE"
                    .Cells(4, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 7) = "INVOICE TYPE"
                    .Cells(4, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 8) = "E-COMMERCE GSTIN"
                    .Cells(4, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 9) = "RATE"
                    .Cells(4, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 10) = "TAXABLE VALUE"
                    .Cells(4, 10).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(4, 11) = "CESS AMOUNT"
                    .Cells(4, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' Row counter starts at the heading row 4 and is incremented before each
                    ' write, so the first record lands on row 5.
                    Dim i As Integer = 4
                    For Each dr As DataRow In ds.Tables(1).Rows
                        i += 1
                        ' Lets the form process pending window messages during a long export, so
                        ' the UI keeps repainting between rows.
                        Application.DoEvents()
                        .Cells(i, 1).Value = dr("GSTNo")
                        .Cells(i, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(i, 1).HorizontalAlignment = -4131
                        ' The cell holds a string formula, so the invoice number stays text and
                        ' numeric numbers keep leading zeros, e.g. "00123". Quotes are doubled.
                        .Cells(i, 2).Formula = "=" + Chr(34) + dr("Invoice_No").ToString.Replace("""", """""") + Chr(34)
                        .Cells(i, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(i, 2).HorizontalAlignment = -4108

                        ' The display format is set before the value, so the bill date shows as
                        ' day/month/year.
                        .Cells(i, 3).NumberFormat = "dd/MM/yyyy"
                        .Cells(i, 3).Value = dr("Sales_Bill_Date")
                        .Cells(i, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(i, 3).HorizontalAlignment = -4131

                        ' The cell receives the two-decimal text, and the "0.00" number format
                        ' keeps two decimals on display.
                        .Cells(i, 4).Value = Format(Val(dr("Net_Amount")), "#0.00")
                        .Cells(i, 4).NumberFormat = "0.00"
                        .Cells(i, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(i, 4).HorizontalAlignment = -4152

                        .Cells(i, 5).Value = dr("PlaceofSupply")
                        .Cells(i, 5).BorderAround(, 2, 48, RGB(156, 156, 156))

                        .Cells(i, 6).Value = dr("ReverseCharge")
                        .Cells(i, 6).BorderAround(, 2, 48, RGB(156, 156, 156))

                        .Cells(i, 7).Value = dr("Invoice_Type")
                        .Cells(i, 7).BorderAround(, 2, 48, RGB(156, 156, 156))

                        .Cells(i, 8).Value = dr("E_Commerce_GSTIN")
                        .Cells(i, 8).BorderAround(, 2, 48, RGB(156, 156, 156))

                        ' The rate column holds the GSTPer field formatted with two decimals, e.g.
                        ' 18 becomes "18.00".
                        .Cells(i, 9).Value = Format(Val(dr("GSTPer")), "#0.00")
                        .Cells(i, 9).NumberFormat = "0.00"
                        .Cells(i, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(i, 9).HorizontalAlignment = -4152

                        .Cells(i, 10).Value = Format(Val(dr("TaxableValue")), "#0.00")
                        .Cells(i, 10).NumberFormat = "0.00"
                        .Cells(i, 10).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(i, 10).HorizontalAlignment = -4152
                        ' Format returns text, which is converted back to Double for the addition.
                        ' Each row is therefore rounded to two decimals before being summed, e.g.
                        ' 100.456 adds 100.46.
                        TaxableValue += Format(Val(dr("TaxableValue")), "#0.00")

                        ' The CESS AMOUNT column is filled from the ExciseAmt field of each
                        ' record.
                        .Cells(i, 11).Value = Format(Val(dr("ExciseAmt")), "#0.00")
                        .Cells(i, 11).NumberFormat = "0.00"
                        .Cells(i, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(i, 11).HorizontalAlignment = -4152

                    Next
                    ' The taxable total label and value are written only in this branch, after the
                    ' loop, because the sum exists only once all rows are read. With zero detail
                    ' rows the cell shows 0.00.
                    .Cells(2, 10) = "TOTAL TAXABLE VAL"
                    .Cells(2, 10).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(3, 10).HorizontalAlignment = -4152
                    .Cells(3, 10).NumberFormat = "0.00"
                    .Cells(3, 10).Value = TaxableValue
                End With

            End If
        Catch ex As Exception
            ' Shows only the exception message. The method returns normally afterwards, so callers
            ' get no signal that the export stopped partway.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
