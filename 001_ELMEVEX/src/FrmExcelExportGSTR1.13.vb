' Fills the spread grids on this GSTR-1 export form with figures fetched from a web service whose
' base address is My.Settings.Host. Each Show method builds a SQL condition from the from and to
' date pickers (via DtToYMD) and the company id, then appends it to an endpoint path on that host
' and sends a GET request. It parses the JSON reply with Newtonsoft and writes cells by setting
' Row and Col before Text, since the grid properties act on the current cell. The CDNUR and B2B
' views put totals from "result1" in row 1, headings in row 2 and one detail row per "result2"
' item from row 3, while the HSN view puts headings in row 1. ShowHSNHyperlink depends on the HSN
' grid already being filled, because it reads the HSN code, rate and unit of GridHSN's active row
' to list the matching vouchers in GridHSNHypl.
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json.Linq


Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows credit and debit notes to unregistered parties in GridCdnur: "result1" totals in row 1
    ''' (columns 2, 6, 8, 9), fixed headings in row 2, then one row per "result2" note from row 3.
    ''' </summary>
    Private Function ShowExporttoCdnur() As Boolean
        Dim _Apiurl As String
        Dim Act_cd As String = "API"
        Dim apicredential As String
        Dim path As String = apicredential
        Dim WS As New WovenServ.WovenService


        ' The fragment starts with " AND" so it can follow the service's own condition. CONVERT
        ' style 112 turns Return_date into eight-digit year-month-day text, so BETWEEN compares
        ' strings, and the bounds from DtToYMD must have the same digit layout for the text order
        ' to match the date order.
        Dim WhereCond As String = " AND CONVERT(VARCHAR(10),CN.Return_date,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and CN.Company_id=" & gblCompId
        Dim parameters As String = path
        ' Host is not declared here, so this assignment sets the shared value that the other Show
        ' methods also set and read.
        Host = My.Settings.Host.ToString()
        ' The SQL fragment becomes the last path segment as raw text, and WebRequest.Create parses
        ' it into a Uri, which escapes its spaces and quotes.
        _Apiurl = Host & "/GetExportToCDNUR/" & WhereCond

        ' Because request is typed Object, Method and GetResponse below are late-bound calls
        ' resolved at run time.
        Dim request As Object = CType(WebRequest.Create(_Apiurl), HttpWebRequest)


        request.Method = "GET"

        ' GetResponse throws a WebException on a failed connection or an error status, and that
        ' exception reaches the caller. The Using blocks dispose the reader and the response
        ' either way.
        Using response As WebResponse = request.GetResponse()

            Using reader As StreamReader = New StreamReader(response.GetResponseStream())

                Dim dataStr As Object = reader.ReadToEnd()

                ' JObject.Parse throws on text that is not a JSON object. A missing "result1" or
                ' "result2" key yields Nothing, and the For Each over Nothing then throws.
                Dim json As JObject = JObject.Parse(dataStr)
                Dim Str1 As JArray = json("result1")
                Dim i As Integer
                ' Every "result1" item writes to the same row-1 cells, so with several items the
                ' last parsable value wins, and an empty array leaves row 1 as it was. A missing
                ' key makes item(...) Nothing, and its ToString throws.
                For Each item As JObject In Str1
                    With GridCdnur

                        Dim tot_Ord_insurance As Integer
                        ' The invoice count goes to row 1, column 2 only if it parses as a whole
                        ' number: "12" becomes "12", while "12.0" fails and leaves the cell
                        ' unchanged.
                        If Integer.TryParse(item("TotalCdrinvoice").ToString(), tot_Ord_insurance) Then
                            .Row = 1
                            .Col = 2
                            .Text = tot_Ord_insurance.ToString
                        End If

                        Dim Tot_qty As Decimal
                        If Decimal.TryParse(item("TotalValue").ToString(), Tot_qty) Then
                            .Row = 1
                            .Col = 6
                            ' The "0.00" format rounds to two places and pads, using the current
                            ' culture's decimal separator: 1234.5 becomes "1234.50" and 7.456
                            ' becomes "7.46".
                            .Text = Tot_qty.ToString("0.00")
                        End If
                        Dim Tot_amt As Decimal
                        If Decimal.TryParse(item("TaxableAmount").ToString(), Tot_amt) Then
                            .Row = 1
                            .Col = 8
                            .Text = Tot_amt.ToString("0.00")
                        End If

                        Dim Tot_cess As Decimal
                        If Decimal.TryParse(item("CessAmount").ToString(), Tot_cess) Then
                            .Row = 1
                            .Col = 9
                            .Text = Tot_cess.ToString("0.00")
                        End If
                    End With

                Next
                ' The headings go in row 2, between the row-1 totals and the row-3 details. Each
                ' cell needs its own Row and Col before Text and the colours, because those
                ' properties act only on the current cell.
                With GridCdnur
                    .Row = 2
                    .Col = 1
                    .Text = "UR Type"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 2
                    .Text = "Note Number"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 3
                    .Text = "Note Date"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 4
                    .Text = "Note Type"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 5
                    .Text = "Place of Supply"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 6
                    .Text = "Note Value"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 7
                    .Text = "Rate %"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 8
                    .Text = "Taxable Value"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .Row = 2
                    .Col = 9
                    .Text = "Cess Amount"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White

                End With
                ' Detail rows begin at k = 3 and k rises by one per note, so the n-th item of
                ' "result2" lands on row n + 2.
                Dim Str As JArray = json("result2")
                Dim k As Integer = 3
                ' Only .Row is set on GridCdnr here. Every cell write below goes through the inner
                ' With to GridCdnur.
                With GridCdnr
                    .Row = .ActiveRow
                    For Each item As JObject In Str
                        ' JToken.ToString on a JSON string gives its text. The Replace calls below
                        ' also strip any double-quote characters left in the text and then trim
                        ' it, so a value such as " 5 " is shown as "5".
                        Dim URType As String = item("UrType").ToString()
                        Dim Cus_code As String = item("Customer_Name").ToString()
                        Dim Vou_no As String = item("Return_no").ToString()
                        Dim invoice_id As String = item("Return_id").ToString()
                        Dim vou_date As String = item("Return_date").ToString()
                        Dim PlaceofSupply As String = item("PlaceofSupply").ToString()

                        Dim Net_amount As Decimal
                        With GridCdnur
                            .Row = k
                            .Col = 1
                            .Text = URType.Replace("""", "").Trim.ToString
                            .Row = k
                            .Col = 2
                            .Text = Vou_no.Replace("""", "").Trim.ToString
                            ' The note's Return_id is kept as the hidden CellTag of its Note
                            ' Number cell, so the row can be matched to its record without showing
                            ' the id.
                            .CellTag = invoice_id.Replace("""", "").Trim.ToString
                            .Row = k
                            .Col = 3
                            .Text = vou_date.Replace("""", "").Trim.ToString
                            .Row = k
                            .Col = 4
                            ' Every row gets the fixed Note Type "C" rather than a value from the
                            ' reply.
                            .Text = "C"
                            .Row = k
                            .Col = 5
                            .Text = PlaceofSupply.Replace("""", "").Trim.ToString
                            ' The Note Value column (6) is filled only when Net_Amount parses as a
                            ' decimal. Otherwise that cell keeps whatever text it already had.
                            If Decimal.TryParse(item("Net_Amount").ToString(), Net_amount) Then
                                .Row = k
                                .Col = 6
                                .Text = Net_amount.ToString("0.00")
                            End If

                            Dim GSTPer As Decimal
                            ' The rate is written with plain ToString, so it keeps the scale the
                            ' service sent: "18" shows as "18" and "18.00" as "18.00".
                            If Decimal.TryParse(item("GSTPer").ToString(), GSTPer) Then
                                .Row = k
                                .Col = 7
                                .Text = GSTPer.ToString
                            End If

                            Dim Tax_amount As Decimal
                            If Decimal.TryParse(item("TaxableValue").ToString(), Tax_amount) Then
                                .Row = k
                                .Col = 8
                                .Text = Tax_amount.ToString("0.00")
                            End If

                            Dim Tot_Cess As Decimal
                            ' ExciseAmt from the reply fills the column headed "Cess Amount".
                            If Decimal.TryParse(item("ExciseAmt").ToString(), Tot_Cess) Then
                                .Row = k
                                .Col = 9
                                .Text = Tot_Cess.ToString("0.00")
                            End If

                        End With
                        k = k + 1
                        ' MaxRows rises by one per note, counting from its value when the method
                        ' started.
                        GridCdnur.MaxRows = GridCdnur.MaxRows + 1
                    Next
                End With
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Lists the vouchers behind the active row of GridHSN in GridHSNHypl. The filter is built from
    ''' that row's HSN code, GST rate and UQC plus the date range and company, it is sent to
    ''' GetExportToHSNSummarylink, and one row is written per voucher starting at row 1. The
    ''' function has no As clause, so it returns Object.
    ''' </summary>
    Private Function ShowHSNHyperlink()
        Dim _Apiurl1 As String
        Dim Act_cd As String = "API"
        Dim apicredential As String
        Dim path As String = apicredential
        Dim WS As New WovenServ.WovenService


        Dim itemcode As String = ""
        ' Wherecond has no declared type, so it is an Object holding the string that the
        ' concatenations below build up.
        Dim Wherecond
        Dim HSNper As String = ""
        Dim Uqc As String = ""
        With GridHSN
            .Row = .ActiveRow
            .Col = COLHSNPHSNCode
            itemcode = .Text
            ' Single quotes in the HSN code are doubled so the text stays inside its SQL string
            ' literal: O'K becomes 'O''K'.
            Wherecond = " PHSNCode='" & Replace(itemcode, "'", "''") & "' and Company_id=" & gblCompId
            Wherecond += " And CONVERT(VARCHAR(10),VoucherDate,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' "
            .Row = .ActiveRow
            .Col = COLHSNGSTPer
            HSNper = .Text
            ' The rate text from the grid is appended unquoted, so the condition only holds as SQL
            ' when that cell holds a plain number such as 18.
            Wherecond += "And GSTper=" & HSNper
            .Row = .ActiveRow
            .Col = COLHSNUQC
            Uqc = .Text
            Wherecond += "And UQC='" & Replace(Uqc, "'", "''") & "'"
        End With
        ' Whereclause is an always-true condition that fills the endpoint's second path segment.
        Dim Whereclause As String = " and 1=1 "
        Dim parameters As String = path

        Host = My.Settings.Host.ToString()
        ' The URL has two segments after the endpoint name: the voucher filter and then
        ' Whereclause, separated by "/".
        _Apiurl1 = Host & "/GetExportToHSNSummarylink/" & Wherecond & "/" & Whereclause & " "
        Dim request As Object = CType(WebRequest.Create(_Apiurl1), HttpWebRequest)

        request.Method = "Get"
        Using response As WebResponse = request.GetResponse()

            Using reader As StreamReader = New StreamReader(response.GetResponseStream())

                Dim dataStr As Object = reader.ReadToEnd()
                ' Unlike the other endpoints, this reply is parsed as a bare JSON array of
                ' vouchers, with no "result1" or "result2" wrapper.
                Dim resultArray As JArray = JArray.Parse(dataStr)
                ' k starts at 0, so the first voucher goes in row k + 1 = 1 and the n-th voucher
                ' goes in row n.
                Dim k As Integer
                With GridHSNHypl
                    .Row = .ActiveRow

                    For Each item As JObject In resultArray
                        Dim VoucherNo As String = item("VoucherNo").ToString()
                        Dim VouchDt As String = item("VoucherDate").ToString()
                        Dim Customer_Name As String = item("Customer_Name").ToString()
                        Dim GSTNo As String = item("GSTNo").ToString()
                        Dim VoucherType As String = item("VoucherType").ToString()
                        ' VB names are not case-sensitive, so this reuses the Uqc read from the
                        ' grid. Since the request URL is already built, overwriting it has no
                        ' effect on the query.
                        Uqc = item("UQC").ToString()
                        ' The id text is converted implicitly to Integer, and that conversion
                        ' throws InvalidCastException if the text is not numeric.
                        Dim Sales_Bill_Id As Integer = item("Sales_Bill_Id").ToString()
                        Dim dt As New Date

                        Dim dtnew As String
                        dtnew = VouchDt
                        Dim Frmt
                        Frmt = "dd/MM/yyyy"
                        With GridHSNHypl
                            .Row = k + 1
                            .Col = COLHSNHylVoucherNo
                            .Text = VoucherNo.Replace("""", "").Trim
                            ' Static text cells show the value as read-only text rather than as an
                            ' editable cell.
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .Row = k + 1
                            .Col = COLHSNHylVoucherDate
                            ' CDate reads the reply's date text using the current culture, and
                            ' Format then rewrites it as day/month/year with two-digit day and
                            ' month.
                            .Text = Format(CDate(dtnew), Frmt)
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                            .Row = k + 1
                            .Col = COLHSNHylLedger
                            .Text = Customer_Name.Replace("""", "").Trim
                            ' Sales_Bill_Id is kept as the hidden CellTag of the ledger cell, so
                            ' the voucher's bill can be identified from the row.
                            .CellTag = Sales_Bill_Id.ToString
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .Row = k + 1
                            .Col = COLHSNHylGSTIN
                            .Text = GSTNo.Replace("""", "").Trim
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .Row = k + 1
                            .Col = COLHSNHylVoucherType
                            .Text = VoucherType.Replace("""", "").Trim
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                            .Row = k + 1
                            .Col = COLHSNHylUQC
                            .Text = UQC.Replace("""", "").Trim
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                            Dim Qty As Decimal
                            ' Each amount column is filled only when its key parses as a decimal.
                            ' The values are shown to two places and right-aligned so the figures
                            ' line up.
                            If Decimal.TryParse(item("Qty").ToString(), Qty) Then
                                .Row = k + 1
                                .Col = COLHSNHyltotalQty
                                .Text = Qty.ToString("0.00")
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            Dim net As Decimal
                            If Decimal.TryParse(item("Net_Amount").ToString(), net) Then
                                .Row = k + 1
                                .Col = COLHSNHyltotalAmt
                                .Text = net.ToString("0.00")
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If

                            Dim taxval As Decimal
                            If Decimal.TryParse(item("TaxableValue").ToString(), taxval) Then
                                .Row = k + 1
                                .Col = COLHSNHyltaxableAmt
                                .Text = taxval.ToString("0.00")
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If

                            Dim igst As Decimal
                            If Decimal.TryParse(item("IGST").ToString(), igst) Then
                                .Row = k + 1
                                .Col = COLHSNHylIGST
                                .Text = igst.ToString("0.00")
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            Dim cgst As Decimal
                            If Decimal.TryParse(item("CGST").ToString(), cgst) Then
                                .Row = k + 1
                                .Col = COLHSNHylCGST
                                .Text = cgst.ToString("0.00")
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If

                            Dim sgst As Decimal
                            If Decimal.TryParse(item("SGST").ToString(), sgst) Then
                                .Row = k + 1
                                .Col = COLHSNHylSGST
                                .Text = sgst.ToString("0.00")
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                            Dim excs As Decimal
                            If Decimal.TryParse(item("ExciseAmt").ToString(), excs) Then
                                .Row = k + 1
                                .Col = COLHSNHylExciseAmt
                                .Text = excs.ToString("0.00")
                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If
                        End With
                        k = k + 1
                        GridHSNHypl.MaxRows = GridHSNHypl.MaxRows + 1
                    Next

                End With
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Shows B2B invoices in GridB2BSEZ: "result1" totals in row 1 (columns 1, 3, 5, 8), headings
    ''' in row 2, then one row per invoice from row 3. Column 7 of row 1 is not filled from the
    ''' reply; it is summed from the detail rows in this method.
    ''' </summary>
    Private Function ShowExporttoB2b() As Boolean
        Dim _Apiurl As String
        Dim Act_cd As String = "API"
        Dim apicredential As String
        Dim path As String = apicredential
        Dim WS As New WovenServ.WovenService


        Dim WhereCond As String = " And CONVERT(VARCHAR(10),SBH.sALES_BILL_DATE,112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' and Sbh.Company_id=" & gblCompId
        Dim parameters As String = path

        Host = My.Settings.Host.ToString()
        _Apiurl = Host & "/GetExportB2b/" & WhereCond

        Dim request As Object = CType(WebRequest.Create(_Apiurl), HttpWebRequest)


        request.Method = "GET"

        Using response As WebResponse = request.GetResponse()

            Using reader As StreamReader = New StreamReader(response.GetResponseStream())

                Dim dataStr As Object = reader.ReadToEnd()

                Dim json As JObject = JObject.Parse(dataStr)
                Dim Str1 As JArray = json("result1")
                Dim tblRole As DataTable = JArrayToDataTable(Str1)

                Dim i As Integer
                For Each item As JObject In Str1
                    With GridB2BSEZ
                        Dim tot_Rate As Integer
                        ' The recipient count goes to row 1, column 1, under the "GSTIN/UIN of
                        ' Recipient" heading, and is set only if it parses as a whole number.
                        If Integer.TryParse(item("TotalRecipients").ToString(), tot_Rate) Then
                            .Row = 1
                            .Col = 1
                            .Text = tot_Rate.ToString
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If

                        Dim Tot_invoice As Integer
                        If Integer.TryParse(item("Totalinvoice").ToString(), Tot_invoice) Then
                            .Row = 1
                            .Col = 3
                            .Text = Tot_invoice.ToString
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                        Dim Tot_amt As Decimal
                        If Decimal.TryParse(item("TotalValue").ToString(), Tot_amt) Then
                            .Row = 1
                            .Col = 5
                            .Text = Tot_amt.ToString("0.00")
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                        Dim Tot_cess As Decimal
                        If Decimal.TryParse(item("CessAmount").ToString(), Tot_cess) Then
                            .Row = 1
                            .Col = 8
                            .Text = Tot_cess.ToString("0.00")
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                    End With

                Next
                ' These are the same kind of row-2 headings as in the CDNUR view, with the centre
                ' alignment added per cell.
                With GridB2BSEZ
                    .Row = 2
                    .Col = 1
                    .Text = "GSTIN/UIN of Recipient"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    .Row = 2
                    .Col = 2
                    .Text = "Receiver Name"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    .Row = 2
                    .Col = 3
                    .Text = "Invoice Number"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    .Row = 2
                    .Col = 4
                    .Text = "Invoice date"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    .Row = 2
                    .Col = 5
                    .Text = "Invoice Value"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    .Row = 2
                    .Col = 6
                    .Text = "Rate %"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    .Row = 2
                    .Col = 7
                    .Text = "Taxable Value"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                    .Row = 2
                    .Col = 8
                    .Text = "Cess Amount"
                    .BackColor = Color.SteelBlue
                    .ForeColor = Color.White
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter

                End With
                ' TotAmt starts at zero and collects the taxable value of each detail row whose
                ' TaxableValue parses.
                Dim Str As JArray = json("result2")
                Dim TotAmt As Decimal
                Dim k As Integer = 3
                With GridB2BSEZ
                    .Row = .ActiveRow
                    For Each item As JObject In Str
                        Dim GSTNo As String = item("GSTNo").ToString()
                        Dim Cus_code As String = item("Receiver_Name").ToString()
                        Dim Vou_no As String = item("Invoice_No").ToString()
                        Dim invoice_id As String = item("Sales_Bill_Id").ToString()
                        Dim vou_date As String = item("Sales_Bill_Date").ToString()

                        Dim Net_amount As Decimal
                        With GridB2BSEZ
                            .Row = k
                            .Col = 1
                            .Text = GSTNo.Replace("""", "").Trim.ToString
                            .Row = k
                            .Col = 2
                            .Text = Cus_code.Replace("""", "").Trim.ToString
                            .Row = k
                            .Col = 3
                            .Text = Vou_no.Replace("""", "").Trim.ToString
                            ' The invoice's Sales_Bill_Id is kept as the hidden CellTag of its
                            ' Invoice Number cell.
                            .CellTag = invoice_id.Replace("""", "").Trim.ToString
                            .Row = k
                            .Col = 4
                            .Text = vou_date.Replace("""", "").Trim.ToString
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignCenter
                            If Decimal.TryParse(item("Net_Amount").ToString(), Net_amount) Then
                                .Row = k
                                .Col = 5
                                .Text = Net_amount.ToString("0.00")
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If

                            Dim GSTPer As Decimal
                            If Decimal.TryParse(item("GSTPer").ToString(), GSTPer) Then
                                .Row = k
                                .Col = 6
                                ' The rate keeps the scale the service sent, as in the CDNUR view,
                                ' because it is written without a format.
                                .Text = GSTPer.ToString
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If

                            Dim Tax_amount As Decimal
                            If Decimal.TryParse(item("TaxableValue").ToString(), Tax_amount) Then
                                .Row = k
                                .Col = 7
                                .Text = Tax_amount.ToString("0.00")
                                ' Only parsable values are added. For example, rows with 100.50,
                                ' 200.25 and a blank TaxableValue give 300.75 for row 1, column 7.
                                TotAmt = TotAmt + Tax_amount
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If

                            Dim Tot_Cess As Decimal
                            If Decimal.TryParse(item("ExciseAmt").ToString(), Tot_Cess) Then
                                .Row = k
                                .Col = 8
                                .Text = Tot_Cess.ToString("0.00")
                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                            End If

                        End With
                        k = k + 1
                        ' MaxRows grows by one per invoice, from its value on entry.
                        GridB2BSEZ.MaxRows = GridB2BSEZ.MaxRows + 1
                    Next


                    ' The total is written after the loop, so it covers every detail row. These
                    ' lines name the grid directly even though they sit inside its With block.
                    GridB2BSEZ.Row = 1
                    GridB2BSEZ.Col = 7
                    GridB2BSEZ.Text = TotAmt.ToString("0.00")
                End With
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Shows on the HSN tab the HSN summary of the chosen dates that ExporttoHSN writes to its sheet (GetExportToHSN: the
    ''' sales bill lines less the credit note lines, per HSN code, unit and rate), in the columns of the COLHSN constants:
    ''' the headings in row 1, a row per HSN code, unit and rate from row 2, numbers to two places. ShowHSNHyperlink lists
    ''' the vouchers of the active row's code, unit and rate.
    ''' </summary>
    Private Sub ShowExporttoHSN()
        ' Period is a format string whose {0} placeholder is filled twice: once with the sales
        ' bill date column and once with Return_date. Val turns a company id that is not numeric
        ' into 0.
        Dim Period As String = "CONVERT(VARCHAR(10),{0},112) BETWEEN '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "' And Sbh.Company_id = " & Val(gblCompDet.CompanyId)
        ' Heads and Fields are parallel twelve-entry arrays read at index c - 1. The column loop
        ' therefore needs COLHSNPHSNCode to COLHSNExciseAmt to run from 1 to 12 in the same order
        ' as the arrays.
        Dim Heads() As String = {"HSN", "Type of Supply", "Description", "UQC", "Total Quantity", "Total Value", "Rate", "Taxable Value", "Integrated Tax Amount", "Central Tax Amount", "State/UT Tax Amount", "Cess Amount"}
        ' The empty entry for "Type of Supply" has no source field, so every data cell in that
        ' column is written as empty text.
        Dim Fields() As String = {"PHSNCode", "", "Description", "UQC", "Qty", "Net_Amount", "GSTPER", "TaxableValue", "igst", "cgst", "SGST", "ExciseAmt"}
        ' The sales condition and the credit-note condition go in as two path segments separated
        ' by "/".
        Dim request As HttpWebRequest = WebRequest.Create(My.Settings.Host.ToString() & "/GetExportToHSN/" & String.Format(Period, "SBH.Sales_Bill_Date") & "/" & String.Format(Period, "Return_date"))
        ' Both resources are declared in one Using, so the reader and the response are disposed
        ' when the block ends, including when parsing throws.
        Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            ' Only "result2" is read. A missing key gives Nothing, and Rows.Count then throws.
            Dim Rows As JArray = JObject.Parse(reader.ReadToEnd())("result2")
            With GridHSN
                ' The extra row holds the headings. With an empty array the grid keeps a single
                ' row of headings only.
                .MaxRows = Rows.Count + 1
                ' Columns run in the outer loop, so Col is set once per column and only Row
                ' changes for each data cell.
                For c As Integer = COLHSNPHSNCode To COLHSNExciseAmt
                    .Row = 1 : .Col = c : .Text = Heads(c - 1)
                    .BackColor = Color.SteelBlue : .ForeColor = Color.White
                    For r As Integer = 0 To Rows.Count - 1
                        ' Value is Nothing when the column has no source field or the row lacks
                        ' that key, and Convert.ToString then writes an empty string.
                        Dim Value As JToken = If(Fields(c - 1) = "", Nothing, Rows(r)(Fields(c - 1)))
                        .Row = r + 2
                        ' Only JSON numbers are reformatted, so 18 shows as "18.00" and 1234.567
                        ' as "1234.57". Numbers sent as JSON strings are shown exactly as sent.
                        .Text = If(Value IsNot Nothing AndAlso (Value.Type = JTokenType.Float OrElse Value.Type = JTokenType.Integer), CDec(Value).ToString("0.00"), Convert.ToString(Value))
                    Next
                Next
            End With
        End Using
    End Sub

End Class
End Namespace
