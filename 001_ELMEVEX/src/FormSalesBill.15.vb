' Builds a formatted tax invoice for one sales bill on the form's Excel worksheet ws, using data
' fetched from the WovenService web service. The bill id comes from the tag of TextboxBillNo, and
' a stored procedure chosen by the BranchAddressRequiredforPrint setting returns three tables: the
' bill header in table 0, the item lines in table 1 and the per-rate tax breakdown in table 2. The
' sheet is filled top to bottom, with a running row counter placing each block directly under the
' previous one. Whether the company state code equals the state code on the form picks a CGST/SGST
' layout or an IGST layout, and this choice is made separately in four places that must stay in
' step.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.VisualBasic
Imports ELMEVEX.SQLCommon
Imports System.Math
Imports System.Drawing.Imaging
Imports System.Drawing.Printing.PrinterSettings
Imports System.Data.Common
Imports Microsoft.Office.Interop
Imports ELMEVEX.WovenServ
Imports System.Xml
Imports Newtonsoft.Json
Imports System.Web.UI
Imports System.Web

Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current bill through the web service and writes it onto the form's ws sheet. The
    ''' header block uses rows 1 to 6, item headings row 8 and items from row 9. The totals, the tax
    ''' summary by rate and its totals row each follow directly under the last. Any exception ends
    ''' the export and shows its message, leaving the sheet as far as it got.
    ''' </summary>
    Private Sub Exportb2b()
        Dim MNMRNDIFF As Double = 0 '' ADDED NEWLY
        Dim StrTransCamma As String = ""
        Dim x As New XmlDocument
        ' The service takes its parameters as an array of its own SqlParameter type, so the single
        ' bill-id parameter is placed in a one-element array.
        Dim _wovenService As New ELMEVEX.WovenServ.WovenService
        Dim sqlparam(0) As ELMEVEX.WovenServ.SqlParameter
        Dim ds As DataSet = New DataSet
        Dim param As ELMEVEX.WovenServ.SqlParameter

        Try
            Dim gstper1 As Double = 0, csgstper1 As Double = 0
            Dim sgstamt As Double = 0, igstamt As Double = 0, cessamt As Double = 0

            param = New ELMEVEX.WovenServ.SqlParameter
            param.ParameterName = "@Sales_Bill_Id"
            param.DbType = ELMEVEX.WovenServ.DbType.String
            ' Val reads the leading number from the tag's text, so a tag that is empty or not
            ' numeric sends 0 as the bill id, even though the parameter is declared as a string.
            param.Value = Val(TextboxBillNo.Tag)
            sqlparam(0) = param

            Dim data As String
            ' Both procedures get the same parameter, and the code below reads the same column
            ' names from either result. A procedure used here must return the header, item and tax
            ' tables in that order, with those column names.
            If BranchAddressRequiredforPrint = "Y" Then
                data = _wovenService.FillDatasetFromProcedure("UspSalesBillPrintNewATOZaddressprint", sqlparam).OuterXml
            Else
                data = _wovenService.FillDatasetFromProcedure("UspSalesBillPrintNewPELLELIA", sqlparam).OuterXml
            End If

            ' The service returns a dataset whose OuterXml text is passed to modCommon.GetDataSet,
            ' and everything below reads the tables of the dataset that comes back.
            ds = modCommon.GetDataSet(data, "")
            ' Only the table count is tested before Tables(0).Rows(0) is read. If the header table
            ' has no rows, the first header read throws, and the Catch block shows the message
            ' with the sheet only partly formatted.
            If ds.Tables.Count > 0 Then

                ' Sets one width for all of columns A to K first, so that the per-column widths
                ' set a few lines below override it for the columns they name.
                ws.Columns("A:K").ColumnWidth = COLRateinAED
                Dim ws1 As Excel.Worksheet = ws
                ws1.UsedRange.Font.Name = "Times New Roman"
                ' UsedRange covers only cells that already hold content or formatting, so the font
                ' and white fill reach only the area used before this export.
                ws1.UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)

                ws1.UsedRange.Font.Name = "Times New Roman"
                ws1.UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)

                ' Column widths are taken from the form's COL fields, and COLOtherDesc and
                ' COLAct_Unit also serve below as the column indices for the GST% and AMOUNT
                ' columns. Changing any of these fields moves or resizes columns here as well.
                ws1.Columns.Item(1).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(2).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(3).ColumnWidth = COLCGSTPer
                ws1.Columns.Item(4).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(5).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(6).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(7).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(8).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(9).ColumnWidth = COLOtherDesc
                ws1.Columns.Item(COLOtherDesc).ColumnWidth = COLAct_PurchaseRate
                ws1.Columns.Item(COLAct_Unit).ColumnWidth = COLAct_PurchaseRate


                ' Row 1 holds only the title. The shading and white bold font over A1:K1 make it a
                ' banner across the invoice width.
                ws1.Cells(1, 6) = "TAX INVOICE"
                ws1.Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Range("A1:K1").Font.Bold = True
                ws1.Range("A1:K1").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                ws1.Range("A1:K1").Font.Color = ColorTranslator.ToOle(Color.White)
                ws1.Range("A1:K1").Font.Bold = True
                ws1.Range("A1:K1").Font.Name = "Times New Roman"

                ' Row 8 gets the same banner styling as row 1 because it holds the item column
                ' headings written further down.
                ws1.Range("A8:K8").Interior.Color = ColorTranslator.ToOle(Color.SteelBlue)
                ws1.Range("A8:K8").Font.Color = ColorTranslator.ToOle(Color.White)
                ws1.Range("A8:K8").Font.Size = COLOtherDesc
                ws1.Range("A8:K8").Font.Bold = True
                ws1.Range("A8:K8").Font.Name = "Times New Roman"

                ws1.Cells(2, 4).Value = "Consignee:"
                ' Each header value is passed through Trim, which converts it to a string first. A
                ' DBNull in any of these header columns therefore throws, and the export stops at
                ' that cell.
                ws1.Cells(2, 5).Value = Trim(ds.Tables(0).Rows(0).Item("BBranch_Name"))
                ws1.Cells(2, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ws1.Cells(3, 5).Value = Trim(ds.Tables(0).Rows(0).Item("BAddress1"))
                ws1.Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                ws1.Cells(4, 5).Value = Trim(ds.Tables(0).Rows(0).Item("BAddress2"))
                ws1.Cells(4, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ' Joins city, zip and state as "City-Zip,State". The customer block below also
                ' puts the state code between the zip and the state name.
                ws1.Cells(5, 5).Value = Trim(ds.Tables(0).Rows(0).Item("BCity")) + "-" + Trim(ds.Tables(0).Rows(0).Item("BZip_Code")) + "," + Trim(ds.Tables(0).Rows(0).Item("BState"))
                ws1.Cells(5, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ws1.Cells(6, 5).Value = "GSTIN : " + Trim(ds.Tables(0).Rows(0).Item("BGSTIN")) _
                    + ",PAN :" + Trim(ds.Tables(0).Rows(0).Item("BPanNo"))
                ws1.Cells(6, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft


                ' The customer block fills columns 1 and 2 and the consignee block columns 4 and
                ' 5, both on rows 2 to 6. The invoice details follow in columns 7 and 8.
                ws1.Cells(2, 1).Value = "Bill To:"

                ws1.Cells(2, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Customer_Name"))
                ws1.Cells(2, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ws1.Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Address1"))
                ws1.Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                ws1.Cells(4, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Address2"))
                ws1.Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ws1.Cells(5, 2).Value = Trim(ds.Tables(0).Rows(0).Item("City")) + "-" + Trim(ds.Tables(0).Rows(0).Item("Zip_Code")) + "," + _
                    Trim(ds.Tables(0).Rows(0).Item("CuStateCode")) + "-" + Trim(ds.Tables(0).Rows(0).Item("State"))
                ws1.Cells(5, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ws1.Cells(6, 2).Value = "GSTIN : " + Trim(ds.Tables(0).Rows(0).Item("GSTIN")) + ",PAN :" + Trim(ds.Tables(0).Rows(0).Item("PanNo"))
                ws1.Cells(6, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft


                ' Each invoice detail is a label in column 7 with its value in column 8. Number
                ' and date, and PO number and date, are combined into one text cell.
                ws1.Cells(2, 7).Value = "Invoice NO:"
                ws1.Cells(2, 8).Value = (Trim(ds.Tables(0).Rows(0).Item("Sales_Bill_No"))) + ",DATE :" + (Trim(ds.Tables(0).Rows(0).Item("Sales_Bill_Date")))
                ws1.Cells(2, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft


                ws1.Cells(3, 7).Value = "PO NO :"
                ws1.Cells(3, 8).Value = Trim(ds.Tables(0).Rows(0).Item("PONo")) + ",DATE:" + Trim(ds.Tables(0).Rows(0).Item("PoDate"))
                ws1.Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft


                ws1.Cells(4, 7).Value = "PAY Mode:"
                ws1.Cells(4, 8).Value = Trim(ds.Tables(0).Rows(0).Item("PayMode"))
                ws1.Cells(4, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ws1.Cells(5, 7).Value = "Order By:"
                ws1.Cells(5, 8).Value = Trim(ds.Tables(0).Rows(0).Item("OrderedBy"))
                ws1.Cells(5, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                ws1.Cells(6, 7).Value = "Payment Ref:"
                ' For cash bills, the payment reference cell shows the word Cash instead of the
                ' Paydetails column, so Paydetails is read only for other pay modes.
                If Trim(ds.Tables(0).Rows(0).Item("PayMode")) = "Cash" Then
                    ws1.Cells(6, 8).Value = "Cash"
                    ws1.Cells(6, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                Else
                    ws1.Cells(6, 8).Value = Trim(ds.Tables(0).Rows(0).Item("Paydetails"))
                    ws1.Cells(6, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                End If

                ' The item headings occupy row 8, and the detail loop starts the counter at 8 so
                ' that the first item lands on row 9.
                ws1.Cells(8, 1) = "SNo"
                ws1.Cells(8, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Cells(8, 2) = "DCNo"
                ws1.Cells(8, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Cells(8, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter


                ws1.Cells(8, 3) = "Product Description"
                ws1.Cells(8, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws1.Cells(8, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                ws1.Cells(8, 4) = "HSNCODE"
                ws1.Cells(8, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws1.Cells(8, 5) = "UNIT"
                ws1.Cells(8, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Cells(8, 6) = "QUANTITY"
                ws1.Cells(8, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Cells(8, 7) = "RATE"
                ws1.Cells(8, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Cells(8, 8) = "CESS %"
                ws1.Cells(8, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Cells(8, 9) = "DISC %"
                ws1.Cells(8, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ws1.Cells(8, COLOtherDesc) = "GST %"
                ws1.Cells(8, COLOtherDesc).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ws1.Cells(8, COLAct_Unit) = "AMOUNT"
                ws1.Cells(8, COLAct_Unit).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ''''''''' Details list 
                Dim rowindex As Integer = 8, srno As Integer = 0


                If ds.Tables.Count > 0 Then
                    ' Each item row first raises rowindex and srno, so after n items rowindex is 8
                    ' + n and points at the last item row. For example, with 3 items the items
                    ' fill rows 9 to 11.
                    For Each Row As DataRow In ds.Tables(1).Rows
                        rowindex = rowindex + 1
                        srno = srno + 1
                        ' DoEvents lets the form process pending window messages between rows
                        ' while the row-by-row COM calls run.
                        Application.DoEvents()
                        ws1.Cells(rowindex, 1).Value = srno
                        ws1.Cells(rowindex, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ws1.Cells(rowindex, 2).Value = Row.Item("Delivery_Chellan_No")
                        ws1.Cells(rowindex, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ws1.Cells(rowindex, 3).Value = Row.Item("Product_Details_Description")
                        ws1.Cells(rowindex, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ws1.Cells(rowindex, 4).Value = Trim(Row.Item("PHSNCode"))
                        ws1.Cells(rowindex, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ws1.Cells(rowindex, 5).Value = Trim(Row.Item("UOM_Description"))
                        ws1.Cells(rowindex, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                        ' The quantity is written as text rounded to two places, and the cell's
                        ' NumberFormat also displays two decimals.
                        ws1.Cells(rowindex, 6).Value = Format(Val(Row.Item("Quantity")), "#0.00")
                        ws1.Cells(rowindex, 6).NumberFormat = "0.00"

                        ws1.Cells(rowindex, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ws1.Cells(rowindex, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight


                        ' Retailer bills show NetRate and other bills show Rate.
                        ' ThreedigitsReqinSales set to "Y" switches both value formatting and cell
                        ' display from two to three decimals.
                        If CheckBoxRetailer.Checked = True Then
                            If ThreedigitsReqinSales = "Y" Then
                                ws1.Cells(rowindex, 7).Value = Format(Val(Row.Item("NetRate")), "#0.000")
                                ws1.Cells(rowindex, 7).NumberFormat = "0.000"

                            Else
                                ws1.Cells(rowindex, 7).Value = Format(Val(Row.Item("NetRate")), "#0.00")
                                ws1.Cells(rowindex, 7).NumberFormat = "0.00"

                            End If

                        Else
                            If ThreedigitsReqinSales = "Y" Then
                                ws1.Cells(rowindex, 7).Value = Format(Val(Row.Item("Rate")), "#0.000")
                                ws1.Cells(rowindex, 7).NumberFormat = "0.000"

                            Else
                                ws1.Cells(rowindex, 7).Value = Format(Val(Row.Item("Rate")), "#0.00")
                                ws1.Cells(rowindex, 7).NumberFormat = "0.00"
                            End If
                        End If

                        ws1.Cells(rowindex, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' The item's ExcisePer column fills the column headed CESS %. Discount and
                        ' GST percentages are written as they come, without formatting.
                        ws1.Cells(rowindex, 8).Value = Row.Item("ExcisePer")
                        ws1.Cells(rowindex, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ''''''''' ADDED & REPLACED NEWLY 

                        ws1.Cells(rowindex, 9).Value = Row.Item("Discount_Percentage")
                        ws1.Cells(rowindex, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ws1.Cells(rowindex, COLOtherDesc).Value = Row.Item("GSTPer")
                        ws1.Cells(rowindex, COLOtherDesc).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ' For retailer bills the amount is recomputed as quantity times NetRate,
                        ' both first rounded to two decimals as text that VB multiplies as
                        ' numbers. For example, 2.5 and 10.126 become "2.50" and "10.13", giving
                        ' 25.325. The rate used here is rounded to two places even when the rate
                        ' column shows three.
                        If CheckBoxRetailer.Checked = True Then
                            ws1.Cells(rowindex, COLAct_Unit).Value = (Format(Val(Row.Item("Quantity")), "#0.00") _
                                                                               *
                                                                               Format(Val(Row.Item("NetRate")), "#0.00"))
                        Else
                            ' For other bills the Amount column from the item table is copied
                            ' unchanged.
                            ws1.Cells(rowindex, COLAct_Unit).Value = Row.Item("Amount")
                        End If
                        ws1.Cells(rowindex, COLAct_Unit).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    Next Row

                    Dim tpage As Integer = 2
                    ' The totals block starts on the row after the last item. Each label goes in
                    ' the GST% column and each value in the AMOUNT column, with all values taken
                    ' from the header row, not summed from the items.
                    rowindex = rowindex + 1

                    ws1.Cells(rowindex, COLOtherDesc) = "Gross Amount"
                    ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("Total_Amount")), "#0.00")

                    rowindex = rowindex + 1
                    ws1.Cells(rowindex, COLOtherDesc) = "Discount Amount"
                    ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("Discount_Amount")), "#0.00")
                    ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY
                    If gblCompDet.StateCode = Trim(txtStateCode.Text) Then



                        ' When the company and form state codes match, CGST and SGST take two
                        ' rows. Otherwise a single IGST row is written, so the rest of the totals
                        ' block sits one row higher.
                        rowindex = rowindex + 1
                        ws1.Cells(rowindex, COLOtherDesc) = "CGST Amount"
                        ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("CGSTAmt")), "#0.00")
                        rowindex = rowindex + 1
                        ws1.Cells(rowindex, COLOtherDesc) = "SGST Amount"
                        ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("SGSTAmt")), "#0.00")
                    Else
                        rowindex = rowindex + 1
                        ws1.Cells(rowindex, COLOtherDesc) = "IGST Amount"
                        ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("IGSTAmt")), "#0.00")

                    End If
                    ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY
                    rowindex = rowindex + 1
                    ' The cess total comes from the header's ExciseAmt column, matching the
                    ' item-level CESS % column fed from ExcisePer.
                    ws1.Cells(rowindex, COLOtherDesc) = "Cess Amount"
                    ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("ExciseAmt")), "#0.00")

                    rowindex = rowindex + 1
                    ' The RoundOff value is concatenated into the label with +, so it is shown
                    ' inside the parentheses as text. A DBNull there throws.
                    ws1.Cells(rowindex, COLOtherDesc) = "Round Off(" + ds.Tables(0).Rows(0).Item("RoundOff") + ")"

                    ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("RoundOffAmt")), "#0.00")

                    rowindex = rowindex + 1
                    ' With 3 items and matching state codes, the rows run Gross 12, Discount 13,
                    ' CGST 14, SGST 15, Cess 16, Round Off 17, Net 18. With the IGST layout, Net
                    ' falls on row 17.
                    ws1.Cells(rowindex, COLOtherDesc) = "Net Amount(INR)"
                    ws1.Cells(rowindex, COLAct_Unit) = Format(Val(ds.Tables(0).Rows(0).Item("Net_Amount")), "#0.00")
                    ' Moves to the row right under Net Amount, so the tax summary headings follow
                    ' with no blank row.
                    rowindex = rowindex + 1

                    ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY
                    If gblCompDet.StateCode = Trim(txtStateCode.Text) Then


                        ' The matching-state summary uses columns 4 to 9 plus the GST% and AMOUNT
                        ' columns, as rate, taxable amount, CGST pair, SGST pair and cess pair.
                        ' The data loop and totals row below must use the same columns.
                        ws1.Cells(rowindex, 4) = "GST%"
                        ws1.Cells(rowindex, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 4).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 5) = "TaxableAmount"
                        ws1.Cells(rowindex, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 5).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 6) = "CGST%"
                        ws1.Cells(rowindex, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 6).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 7) = "Amount"
                        ws1.Cells(rowindex, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 7).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 8) = "SGST%"
                        ws1.Cells(rowindex, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 8).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 9) = "Amount"
                        ws1.Cells(rowindex, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 9).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, COLOtherDesc) = "CESS%"
                        ws1.Cells(rowindex, COLOtherDesc).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, COLOtherDesc).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, COLAct_Unit) = "Amount"
                        ws1.Cells(rowindex, COLAct_Unit).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, COLAct_Unit).Interior.Color = ColorTranslator.ToOle(Color.LightGray)

                    Else

                        ' The IGST summary starts at column 6 and has one tax pair fewer, so its
                        ' rate and taxable amount sit two columns to the right of the
                        ' matching-state layout.
                        ws1.Cells(rowindex, 6) = "GST%"
                        ws1.Cells(rowindex, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 6).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 7) = "TaxableAmount"
                        ws1.Cells(rowindex, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 7).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 8) = "IGST%"
                        ws1.Cells(rowindex, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 8).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, 9) = "Amount"
                        ws1.Cells(rowindex, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 9).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, COLOtherDesc) = "CESS%"
                        ws1.Cells(rowindex, COLOtherDesc).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, COLOtherDesc).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                        ws1.Cells(rowindex, COLAct_Unit) = "Amount"
                        ws1.Cells(rowindex, COLAct_Unit).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, COLAct_Unit).Interior.Color = ColorTranslator.ToOle(Color.LightGray)
                    End If
                    ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY

                    For Each rowtax As DataRow In ds.Tables(2).Rows
                        ' One summary row is written per row of table 2, directly under the
                        ' heading row. The state-code test is repeated for each row, so it chooses
                        ' the same layout as the heading.
                        rowindex = rowindex + 1
                        ''''''''' ADDED NEWLY
                        ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY
                        If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                            'PRODUCT TAX LIST DISPLAY
                            ws1.Cells(rowindex, 4).Value = rowtax.Item("GSTPer")
                            ws1.Cells(rowindex, 5).Value = rowtax.Item("Amount")
                            ' gstper1 accumulates the taxable Amount column, and csgstper1 the
                            ' CGST amounts, for the totals row. The addition converts each value
                            ' to a number, so a DBNull here throws.
                            gstper1 = gstper1 + rowtax.Item("Amount")
                            ws1.Cells(rowindex, 6).Value = rowtax.Item("CGSTPer")
                            ws1.Cells(rowindex, 7).Value = rowtax.Item("CGSTAmt")
                            csgstper1 = csgstper1 + rowtax.Item("CGSTAmt")
                            ws1.Cells(rowindex, 8).Value = rowtax.Item("SGSTPer")
                            ws1.Cells(rowindex, 9).Value = rowtax.Item("SGSTAmt")
                            sgstamt = sgstamt + rowtax.Item("SGSTAmt")
                            ws1.Cells(rowindex, COLOtherDesc).Value = rowtax.Item("CessPer")
                            ' The cess amount is not read from the table but computed as taxable
                            ' amount times CessPer divided by 100. For example, 1000 at 12 percent
                            ' gives 120. The same value is added to cessamt so the total matches
                            ' the rows shown.
                            ws1.Cells(rowindex, COLAct_Unit).Value = Val(rowtax.Item("Amount") * (Val(rowtax.Item("CessPer")) / 100))
                            cessamt = cessamt + (Val(rowtax.Item("Amount") * (Val(rowtax.Item("CessPer")) / 100)))
                        Else
                            'PRODUCT TAX LIST DISPLAY
                            ws1.Cells(rowindex, 6).Value = rowtax.Item("GSTPer")
                            ' In the IGST layout, the taxable amount goes in column 7 and is
                            ' summed into the same gstper1 total as in the matching-state layout.
                            ' IGST amounts are summed into igstamt.
                            ws1.Cells(rowindex, 7).Value = rowtax.Item("Amount")
                            gstper1 = gstper1 + rowtax.Item("Amount")
                            ws1.Cells(rowindex, 8).Value = rowtax.Item("IGSTPer")
                            ws1.Cells(rowindex, 9).Value = rowtax.Item("IGSTAmt")
                            igstamt = igstamt + rowtax.Item("IGSTAmt")
                            ws1.Cells(rowindex, COLOtherDesc).Value = rowtax.Item("CessPer")
                            ws1.Cells(rowindex, COLAct_Unit).Value = Val(rowtax.Item("Amount") * (Val(rowtax.Item("CessPer")) / 100))
                            cessamt = cessamt + (Val(rowtax.Item("Amount") * (Val(rowtax.Item("CessPer")) / 100)))
                        End If
                        ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY
                    Next
                    ' The totals row comes straight after the last tax row. When table 2 is empty,
                    ' it sits right under the heading row with all totals zero.
                    rowindex = rowindex + 1

                    ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY
                    If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                        ' The totals are written in the same columns as the matching-state data
                        ' rows. Percentage columns are left blank, and only the taxable, CGST,
                        ' SGST and cess sums are shown.
                        ws1.Cells(rowindex, 4) = "Total"
                        ws1.Cells(rowindex, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ws1.Cells(rowindex, 5) = gstper1
                        ws1.Cells(rowindex, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 7) = csgstper1
                        ws1.Cells(rowindex, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 9) = sgstamt
                        ws1.Cells(rowindex, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, COLAct_Unit) = cessamt
                        ws1.Cells(rowindex, COLAct_Unit).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    Else
                        ' In the IGST layout the label moves to column 6, and the taxable sum,
                        ' IGST sum and cess sum go to columns 7 and 9 and the AMOUNT column,
                        ' lining up with the IGST data rows.
                        ws1.Cells(rowindex, 6) = "Total"
                        ws1.Cells(rowindex, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                        ws1.Cells(rowindex, 7) = gstper1
                        ws1.Cells(rowindex, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, 9) = igstamt
                        ws1.Cells(rowindex, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        ws1.Cells(rowindex, COLAct_Unit) = cessamt
                        ws1.Cells(rowindex, COLAct_Unit).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    End If
                    ''.. CODE MODIFIED ON 30TH AUG 2019 BECAUSE IGST REPRESENTED INCORRECTLY

                End If
                ' This clears only the local alias. The form's ws still refers to the same sheet,
                ' which stays open with the written invoice.
                ws1 = Nothing

            End If

        Catch ex As Exception
            ' Any failure, including a missing worksheet, a missing table or column, or a DBNull
            ' conversion, ends the export here with the message. Rows already written stay on the
            ' sheet.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

End Class
End Namespace
