' Builds a printable sales-order layout on the Excel worksheet ws for one order. Exportb2b asks
' the WovenService web service to run a stored procedure and turns the returned XML into a DataSet
' with GetDataSet. It then writes the page top to bottom: a banner in row 1, the customer and
' order header in rows 2 to 7, column titles in row 8, one row per item line from row 9, and a
' totals block below the last item. ws must already be open when the method is called, because the
' method only writes into it. The tax rows depend on comparing gblCompDet.StateCode with
' txtStateCode.
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the open worksheet ws for the order whose id is in txtSalesOrderNo.Tag. Table 0 of the
    ''' result holds the order header and totals in its first row, and table 1 holds the item lines.
    ''' Any exception ends the export at the Catch with a message, leaving whatever was already written.
    ''' </summary>
    Private Sub Exportb2b()
        Dim dblhgt As Double = 0
        Try
            Dim shtRowPos, shtCol As Integer
            Dim strText As String = ""
            Dim strDisRevRcd As String
            Dim XMlDOC As New System.Xml.XmlDocument
            Dim oscon As New WovenServ.WovenService

            Dim totigst, totcgst, totsgst, totamount, totgross As Double
            totigst = 0 : totcgst = 0 : totsgst = 0 : totamount = 0 : totgross = 0


            Dim ds As New DataSet
            Dim param As New WovenServ.SqlParameter
            param.ParameterName = "@Order_Id"
            param.DbType = WovenServ.DbType.Int64
            ' Val reads the leading number in the Tag text and gives 0 for non-numeric text, so an
            ' unset Tag sends order id 0 to the procedure rather than failing here.
            param.Value = Val(txtSalesOrderNo.Tag)
            Dim prmDis() As WovenServ.SqlParameter = {param}

            ' The service returns the procedure result as an XML node. Its OuterXml text is passed
            ' to GetDataSet, whose DataSet is used for everything below.
            strDisRevRcd = oscon.FillDatasetFromProcedure("USP_Salesorder_CrystalNew_print", prmDis).OuterXml
            ds = GetDataSet(strDisRevRcd, "")
            ' Only an empty table set is caught here. A table 0 with no rows passes this test and
            ' fails later at Rows(0), ending in the Catch instead.
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            ElseIf ds.Tables.Count > 0 Then

                ' Sets one width for columns A to K first. The per-column assignments below run
                ' afterwards, so they override it for the columns they name.
                ws.Columns("A:K").ColumnWidth = COLSGSTPer

                With ws
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)
                    .UsedRange.Font.Name = "Times New Roman"
                    .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

                    .Columns(1).ColumnWidth = COLMRP
                    .Columns(2).ColumnWidth = 38
                    .Columns(3).ColumnWidth = COLMRP
                    .Columns(4).ColumnWidth = COLMRP
                    .Columns(5).ColumnWidth = COLMRP
                    .Columns(6).ColumnWidth = COLMRP
                    .Columns(7).ColumnWidth = COLMRP
                    .Columns(8).ColumnWidth = COLDiscountPer
                    .Columns(9).ColumnWidth = COLSec_Qty
                    .Columns(COLMRP).ColumnWidth = COLSec_Qty
                    .Columns(COLPri_Unit).ColumnWidth = COLSec_Qty


                    ' Row 1 is the banner: the title goes in column C and the company name from
                    ' the header row goes in column E.
                    .Cells(1, 3) = "SALES ORDER"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(1, 3) = "SALES ORDER"
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(1, 5) = Trim(ds.Tables(0).Rows(0).Item("Company_Name"))
                    .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Rows 1 and 8 get the same steel-blue fill with white bold text, so the
                    ' banner and the item column titles stand out from the white body set above.
                    .Range("A1:I1").Font.Bold = True
                    .Range("A1:I1").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A1:I1").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    .Range("A1:I1").Font.Bold = True
                    .Range("A1:I1").Font.Name = "Times New Roman"

                    .Range("A8:I8").Interior.Color = System.Drawing.ColorTranslator.ToOle(Color.SteelBlue)
                    .Range("A8:I8").Font.Color = System.Drawing.ColorTranslator.ToOle(Color.White)
                    .Range("A8:I8").Font.Size = COLMRP
                    .Range("A8:I8").Font.Bold = True
                    .Range("A8:I8").Font.Name = "Times New Roman"

                    ' Column B of rows 2 to 7 holds the customer block, and each cell is
                    ' left-aligned.
                    .Cells(2, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Customer_Name"))
                    .Cells(2, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(3, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Address1"))
                    .Cells(3, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(4, 2).Value = Trim(ds.Tables(0).Rows(0).Item("Address3"))
                    .Cells(4, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    ' Joins city, zip and state into one cell. For example, City "X", Zip_Code "1"
                    ' and State "Y" give "X-1,Y".
                    .Cells(5, 2).Value = Trim(ds.Tables(0).Rows(0).Item("City")) & "-" & Trim(ds.Tables(0).Rows(0).Item("Zip_Code")) & "," & Trim(ds.Tables(0).Rows(0).Item("State"))
                    .Cells(5, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(6, 2).Value = "GSTIN : " & Trim(ds.Tables(0).Rows(0).Item("GSTNO"))
                    .Cells(6, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(7, 2).Value = "Phone : " & Trim(ds.Tables(0).Rows(0).Item("Phone")) & ",E-Mail:" & Trim(ds.Tables(0).Rows(0).Item("EmailId"))
                    .Cells(7, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                    ' Columns G and H of rows 2 to 6 pair a label with its value from the first
                    ' row of table 0.
                    .Cells(2, 7).Value = "SO NO:"
                    .Cells(2, 8).Value = Trim(ds.Tables(0).Rows(0).Item("ORDER_NO"))
                    .Cells(2, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(3, 7).Value = "SO DATE:"
                    .Cells(3, 8).Value = Trim(ds.Tables(0).Rows(0).Item("ORDER_DATE"))
                    .Cells(3, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(4, 7).Value = "PO REF NO & DATE:"
                    ' The customer PO reference and its date share one cell, joined by "-".
                    .Cells(4, 8).Value = Trim(ds.Tables(0).Rows(0).Item("Cust_PO_Ref")) & "-" & Trim(ds.Tables(0).Rows(0).Item("Cust_PO_Ref_dt"))
                    .Cells(4, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(5, 7).Value = "DELIVERY DATE:"
                    .Cells(5, 8).Value = Trim(ds.Tables(0).Rows(0).Item("DELIVERY_DATE"))
                    .Cells(5, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                    .Cells(6, 7).Value = "DELIVERY TO:"
                    .Cells(6, 8).Value = Trim(ds.Tables(0).Rows(0).Item("BRANCH_NAME"))
                    .Cells(6, 8).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft


                    ' The titles here must stay in the same column order as the values written per
                    ' item in the loop below.
                    .Cells(8, 1) = "SNo"
                    .Cells(8, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 2) = "Product Description"
                    .Cells(8, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(8, 3) = "HSNCODE"
                    .Cells(8, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Cells(8, 4) = "UNIT"
                    .Cells(8, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 5) = "QUANTITY"
                    .Cells(8, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 6) = "RATE"
                    .Cells(8, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 7) = "DISC %"
                    .Cells(8, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 8) = "GST %"
                    .Cells(8, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(8, 9) = "AMOUNT"
                    .Cells(8, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The row position starts on the title row, so the first increment in the loop
                    ' puts the first item on row 9. shtCol is reused as the running serial number,
                    ' starting at 1.
                    shtRowPos = 8
                    shtCol = 0
                    Dim shtCounter As Integer
                    If ds.Tables.Count > 0 Then

                        ' Reads item lines from table 1. If the result holds only one table, this
                        ' access throws and the export ends in the Catch after the header has been
                        ' written.
                        For Each dtrow As DataRow In ds.Tables(1).Rows
                            shtRowPos += 1
                            shtCol += 1
                            ' Lets the form process pending messages between items, because each
                            ' cell write is a separate call into Excel. This keeps the window
                            ' responsive while the sheet is filled.
                            Application.DoEvents()

                            .Cells(shtRowPos, 1).Value = shtCol
                            .Cells(shtRowPos, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(shtRowPos, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(shtRowPos, 2).Value = dtrow("Product_Details_Description")
                            .Cells(shtRowPos, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(shtRowPos, 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(shtRowPos, 3).Value = dtrow("PHSNCode")
                            .Cells(shtRowPos, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(shtRowPos, 3).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            .Cells(shtRowPos, 4).Value = Trim(dtrow("UOM_Description"))
                            .Cells(shtRowPos, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(shtRowPos, 4).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            ' Trim turns the quantity into text before it is written to the cell.
                            .Cells(shtRowPos, 5).Value = Trim(dtrow("Order_Qty"))

                            .Cells(shtRowPos, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(shtRowPos, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                            ' The setting decides the decimals shown for the rate. For example, a
                            ' Rate of 12.5 gives "12.500" when the setting is "Y" and "12.50"
                            ' otherwise. The NumberFormat applied matches the same number of
                            ' decimals.
                            If ThreedigitsReqinSales = "Y" Then
                                .Cells(shtRowPos, 6).Value = Format(Val(dtrow("Rate")), "#0.000")
                                .Cells(shtRowPos, 6).NumberFormat = "0.000"
                            Else
                                .Cells(shtRowPos, 6).Value = Format(Val(dtrow("Rate")), "#0.00")
                                .Cells(shtRowPos, 6).NumberFormat = "0.00"
                            End If

                            .Cells(shtRowPos, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                            .Cells(shtRowPos, 6).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight

                            ' Discount is always shown with two decimals, whatever the rate
                            ' setting is.
                            .Cells(shtRowPos, 7).Value = Format(Val(dtrow("Discount")), "#0.00")
                            .Cells(shtRowPos, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            ' The GST percentage and the amount are written as stored, with no
                            ' formatting applied.
                            .Cells(shtRowPos, 8).Value = (dtrow("VAT_Percentage"))
                            .Cells(shtRowPos, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                            .Cells(shtRowPos, 9).Value = dtrow("Amount")
                            .Cells(shtRowPos, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        Next


                        shtCounter = 2
                        ' The totals start on the row after the last item, with each label in
                        ' column H and its value in column I. For example, with three items on
                        ' rows 9 to 11, Gross Amount lands on row 12 and Discount Amount on row
                        ' 13.
                        shtRowPos += 1
                        .Cells(shtRowPos, 8).Value = "Gross Amount"
                        .Cells(shtRowPos, 9).Value = Format(Val(ds.Tables(0).Rows(0).Item("TOTAL_AMOUNT")), "#0.00")

                        shtRowPos += 1
                        .Cells(shtRowPos, 8).Value = "Discount Amount"
                        .Cells(shtRowPos, 9).Value = Format(Val(ds.Tables(0).Rows(0).Item("DISCOUNT_AMOUNT")), "#0.00")


                        ' When the company state code equals the state code on the form, two rows
                        ' are written: CGST from VAT_AMOUNT and SGST from SGSTAmt. Otherwise a
                        ' single IGST row is written from IGSTAmt, which moves every later total
                        ' up by one row. With three items, Net Amount lands on row 18 in the first
                        ' case and on row 17 in the second.
                        If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                            shtRowPos += 1
                            .Cells(shtRowPos, 8).Value = "CGST Amount"
                            .Cells(shtRowPos, 9).Value = Format(Val(ds.Tables(0).Rows(0).Item("VAT_AMOUNT")), "#0.00")
                            shtRowPos += 1
                            .Cells(shtRowPos, 8).Value = "SGST Amount"
                            .Cells(shtRowPos, 9).Value = Format(Val(ds.Tables(0).Rows(0).Item("SGSTAmt")), "#0.00")
                        Else
                            shtRowPos += 1
                            .Cells(shtRowPos, 8).Value = "IGST Amount"
                            .Cells(shtRowPos, 9).Value = Format(Val(ds.Tables(0).Rows(0).Item("IGSTAmt")), "#0.00")
                        End If


                        ' The cess row takes its value from the ExciseAmt column of the header
                        ' row.
                        shtRowPos += 1
                        .Cells(shtRowPos, 8).Value = "Cess Amount"
                        .Cells(shtRowPos, 9).Value = Format(Val(ds.Tables(0).Rows(0).Item("ExciseAmt")), "#0.00")
                        shtRowPos += 1
                        ' The RoundOff text from the header row is placed inside the label's
                        ' parentheses, and RoundOffAmt supplies the value.
                        .Cells(shtRowPos, 8) = "Round Off(" + ds.Tables(0).Rows(0).Item("RoundOff") + ")"
                        .Cells(shtRowPos, 9) = Format(Val(ds.Tables(0).Rows(0).Item("RoundOffAmt")), "#0.00")

                        shtRowPos += 1
                        ' Net Amount is the last row written. Its value comes directly from
                        ' NET_AMOUNT and is not summed from the rows above.
                        .Cells(shtRowPos, 8) = "Net Amount(INR)"
                        .Cells(shtRowPos, 9) = Format(Val(ds.Tables(0).Rows(0).Item("NET_AMOUNT")), "#0.00")
                    End If
                End With
            End If
        Catch ex As Exception
            ' The message shows the exception text with the form caption as its title. Cells
            ' already written stay on ws, because nothing is cleared when an exception occurs.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
End Namespace
