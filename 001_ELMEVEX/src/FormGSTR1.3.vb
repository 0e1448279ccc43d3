' Builds a one-sheet Excel summary of sales bills for the GSTR-1 return. A filter built from the
' form's fields goes to the USP_GSTR1_Report_Summary procedure through the WovenService web
' service, and the XML reply is loaded into three datasets. Two of them are used up row by row:
' one counts distinct customers, and the other counts bills and totals each bill's amounts once.
' The third is written out line by line below those totals. The workbook is then saved to a path
' the user picks, and Excel is shut through Quit or QuitExcel on each path once it has been
' started.
Imports BarcodeLib.Barcode.WinForms
Imports BarcodeLib
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports Microsoft.Office.Interop
Imports System.Math
Imports ATZTW


Namespace ELMEVEX
Partial Public Class FormGSTR1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns no value; its work is building and saving the workbook. The wait cursor set here is
    ''' reset on each early exit, before the save dialog, and in the outer handler.
    ''' </summary>
    Private Function Excel_GSTR1_Report_Summary()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' These are declared outside the Try so the outer handler can shut Excel down. They stay
        ' Nothing if the failure comes before Excel is started, which is why the handler tests
        ' oExcel.
        Dim oExcel As Excel.Application = Nothing
        Dim oBook As Excel.Workbook = Nothing

        Try

            Dim strSql As String = ""
            Dim strResp As String
            Dim xmlDoc As System.Xml.XmlDocument
            xmlDoc = New System.Xml.XmlDocument()
            Dim objService As New WovenServ.WovenService()
            ' A one-element array, because the whole filter travels as the single @Strcon
            ' parameter.
            Dim objParam(0) As WovenServ.SqlParameter
            Dim strconcom As String

            Dim dsExcel, dsExcelDetail, dsExcelDetail1 As New DataSet
            Dim Strcon As New WovenServ.SqlParameter
            Dim strcon1 As New WovenServ.SqlParameter
            Dim strcon2 As New WovenServ.SqlParameter
            Dim dssave As New DataSet

            ' Builds a SQL condition fragment on the SBH alias. Each piece begins with " and", so
            ' any mix of the optional filters joins into one chain. Val turns the ids into numbers
            ' before they are joined, so a company id of 12 gives " and SBH.Company_Id =12".
            strconcom = " and SBH.Company_Id =" & Val(gblCompDet.CompanyId).ToString()

            ' A customer Tag whose Val is 0 adds no customer filter. The invoice Tag below works
            ' the same way.
            If Val(txtCustomer.Tag) = 0 Then
            Else
                strconcom &= " and SBH.Customer_Id=" & Val(txtCustomer.Tag).ToString()
            End If
            If Val(txtInvoiceNo.Tag) = 0 Then
            Else
                strconcom &= " and SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString()
            End If

            ' SQL Server style 112 renders the bill date as yyyymmdd text, and BETWEEN includes
            ' both bounds, so bills on the from and to days are both kept. The comparison is
            ' textual, against DtToYMD's output. When unchecked, no date limit is applied.
            If Me.ChkFromDate.Checked = True Then
                strconcom &= " and Convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(Me.DateTimePickerFromDate.Value) & "' and '" & DtToYMD(Me.DateTimePickerToDate.Value) & "'"
            End If

            ' The checkbox picks either cancelled bills only or non-cancelled bills only; one
            ' report never holds both.
            If CheckBox1.Checked = True Then
                strconcom &= " And sbh.Cancellation='Y'"
            Else
                strconcom &= " And sbh.Cancellation='N'"
            End If

            Strcon.ParameterName = "@Strcon"
            Strcon.DbType = WovenServ.DbType.String
            Strcon.Value = strconcom
            objParam(0) = Strcon


            Application.DoEvents()
            strResp = objService.FillDatasetFromProcedure("USP_GSTR1_Report_Summary", objParam).OuterXml

            ' The reply is parsed three times because the counting loops below remove rows from
            ' dsExcel and dsExcelDetail, while the detail lines are written from dsExcelDetail1.
            dsExcel = modCommon.GetDataSet(strResp, "")
            dsExcelDetail = modCommon.GetDataSet(strResp, "")
            dsExcelDetail1 = modCommon.GetDataSet(strResp, "")
            Application.DoEvents()

            ' Three guards: no dataset, no table, no rows. Each shows a message, resets the cursor
            ' and leaves the Try, so Excel is never started and nothing is written.
            If dsExcel Is Nothing Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Try
            End If
            If dsExcel.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Try
            End If
            If dsExcel.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Try
            End If

            Dim c As Long = 0
            c = 0

            Dim Tinvamt, Tigstamt, Trcmamt, Tsgstamt, Tcgstamt, Tcessamt As Double
            Tinvamt = 0
            Tigstamt = 0
            Tsgstamt = 0
            Tcgstamt = 0
            Tcessamt = 0
            Trcmamt = 0
            Dim Tinvcnt As Long = 0
            Tinvcnt = 0
            Try
                If dsExcel.Tables(0).Rows.Count <> 0 Then
                    ' Counts distinct Customer_Name values for B4. Each pass takes whatever row is
                    ' now first and selects every row with that name, with apostrophes doubled so
                    ' the filter expression parses. It then counts one recipient and deletes those
                    ' rows. The loop ends early once the table is empty. For example, names A, A,
                    ' B give Tinvcnt 1 after the first pass and 2 after the second.
                    For i As Integer = 0 To dsExcelDetail.Tables(0).Rows.Count - 1
                        Dim foundrows() As DataRow

                        foundrows = dsExcelDetail.Tables(0).Select("Customer_Name='" & dsExcelDetail.Tables(0).Rows(0).Item("Customer_Name").ToString().Replace("'", "''") & "'")

                        If foundrows.Length <> 0 Then
                            Tinvcnt = Tinvcnt + 1
                            For K As Integer = 0 To foundrows.Length - 1
                                dsExcelDetail.Tables(0).Rows.Remove(foundrows(K))
                            Next
                        End If
                        If dsExcelDetail.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                    ' Uses the same technique keyed on Sales_Bill_Id: c counts distinct bills, and
                    ' only the first matching row's amounts are added. If a bill spans three rows
                    ' with Net_Amount 1180 on each, Tinvamt grows by 1180, not 3540.
                    For i As Integer = 0 To dsExcel.Tables(0).Rows.Count - 1
                        Dim foundrows() As DataRow

                        foundrows = dsExcel.Tables(0).Select("Sales_Bill_Id='" & dsExcel.Tables(0).Rows(0).Item("Sales_Bill_Id").ToString() & "'")

                        If foundrows.Length <> 0 Then
                            c = c + 1
                            ' Column-to-total mapping: Net_Amount to Tinvamt (J4), ExciseAmt to
                            ' Tcessamt (I4), Total_Amount to Trcmamt (E4, taxable value), IGSTAmt
                            ' to Tigstamt (F4), SGSTAmt to Tsgstamt (H4) and VAT_Amount to
                            ' Tcgstamt (G4, CGST). The detail rows use the same columns.
                            Tinvamt = Tinvamt + foundrows(0).Item("Net_Amount")
                            Tcessamt = Tcessamt + foundrows(0).Item("ExciseAmt")
                            Trcmamt = Trcmamt + foundrows(0).Item("Total_Amount")
                            Tigstamt = Tigstamt + foundrows(0).Item("IGSTAmt")
                            Tsgstamt = Tsgstamt + foundrows(0).Item("SGSTAmt")
                            Tcgstamt = Tcgstamt + foundrows(0).Item("VAT_Amount")
                            For K As Integer = 0 To foundrows.Length - 1
                                dsExcel.Tables(0).Rows.Remove(foundrows(K))
                            Next
                        End If
                        If dsExcel.Tables(0).Rows.Count = 0 Then
                            ' Leaving the inner Try once the table is empty is the normal end of
                            ' the loop. An exception here is passed to the outer handler, which
                            ' reports it, and no sheet is built.
                            Exit Try
                        End If
                    Next
                End If
                Application.DoEvents()
            Catch ex As Exception
                ' A bare Throw rethrows the same exception with its stack trace intact.
                Throw
            End Try


            ' Excel is started only after all totals are known, so a failure in the counting loops
            ' happens before any Excel instance exists.
            oExcel = New Excel.Application
            Dim oSheet As Excel.Worksheet

            oBook = oExcel.Workbooks.Add

            ' The report goes on a newly added sheet. The widths below size the ten columns A to
            ' J.
            oSheet = oBook.Worksheets.Add()
            With oSheet
                .Columns(1).ColumnWidth = 15
                .Columns(2).ColumnWidth = 34
                .Columns(3).ColumnWidth = 13
                .Columns(4).ColumnWidth = 15
                .Columns(5).ColumnWidth = 17
                .Columns(6).ColumnWidth = 18
                .Columns(7).ColumnWidth = 18
                .Columns(8).ColumnWidth = 18
                .Columns(9).ColumnWidth = 18
                .Columns(10).ColumnWidth = 18


                ' This runs while the sheet is still empty, so it reaches only the range Excel
                ' reports as used at that moment. Most rows filled later set their own font.
                .UsedRange.Font.Name = "Arial"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(Color.White)

                ' Row 1 is the title, merged across A to J. Row 2 is an empty merged band with a
                ' border that separates the title from the totals.
                .Cells(1, 1).Value = Trim("Summary for GSTR 1")
                .Range("A1:J1").Merge()
                .Cells(1, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                ' Every bordered cell uses the same thin grey border, RGB 156, 156, 156.
                .Range("A1:J1").BorderAround(Weight:=Excel.XlBorderWeight.xlThin, ColorIndex:=48, color:=RGB(156, 156, 156))
                .Range("A1:J1").Font.Size = 11
                .Range("A1:J1").Font.Bold = True
                .Range("A1:J1").Font.Name = "Times New Roman"

                .Range("A2:J2").Merge()
                .Range("A2:J2").BorderAround(Weight:=Excel.XlBorderWeight.xlThin, ColorIndex:=48, color:=RGB(156, 156, 156))
                .Range("A3:J3").Font.Size = 9
                .Range("A3:J3").Font.Bold = True
                .Range("A3:J3").Font.Name = "Times New Roman"

                ' Row 3 labels and row 4 values form the summary block. C3 is blank, and column A
                ' of both rows is left unused.
                .Cells(3, 2).Value = "No. of Receipients "
                .Cells(3, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 3).Value = ""
                .Cells(3, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 4).Value = "No.of Invoices"
                .Cells(3, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 5).Value = "Total Taxable Value"
                .Cells(3, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 6).Value = "Total IGST Value"
                .Cells(3, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 7).Value = "Total CGST Value "
                .Cells(3, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 8).Value = "Total SGST Value"
                .Cells(3, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 9).Value = "Total Cess"
                .Cells(3, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 10).Value = "Total Invoice Amount"
                .Cells(3, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Range("A4:J4").Font.Size = 9
                .Range("A4:J4").Font.Bold = False
                .Range("A4:J4").Font.Name = "Times New Roman"
                ' B4 holds the distinct-customer count and D4 the distinct-bill count from the
                ' loops above.
                .Cells(4, 2).Value = Tinvcnt
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 4).Value = c
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Money cells use #,##0.00, two decimals with thousands separators, so 1234.5
                ' shows as 1,234.50.
                .Cells(4, 5).Value = Trcmamt
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5).NumberFormat = "#,##0.00"

                .Cells(4, 6).Value = Tigstamt
                .Cells(4, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 6).NumberFormat = "#,##0.00"

                .Cells(4, 7).Value = Tcgstamt
                .Cells(4, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 7).NumberFormat = "#,##0.00"

                .Cells(4, 8).Value = Tsgstamt
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 8).NumberFormat = "#,##0.00"

                .Cells(4, 9).Value = Tcessamt
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9).NumberFormat = "#,##0.00"

                .Cells(4, 10).Value = Tinvamt
                .Cells(4, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 10).NumberFormat = "#,##0.00"

                .Range("A3:J3").Font.Size = 9
                .Range("A3:j3").Font.Bold = True
                .Range("A3:J3").Font.Name = "Times New Roman"

                ' Row 5 holds the headings for the detail lines, in the same column order as the
                ' summary, wrapped and centred.
                .Cells(5, 1).Value = "Date"
                .Cells(5, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 2).Value = "Receiver Name"
                .Cells(5, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 3).Value = "GSTIN/UIN of Recipient"
                .Cells(5, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 4).Value = "Invoice No"
                .Cells(5, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(5, 5).Value = "Taxable Value"
                .Cells(5, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(5, 6).Value = "Integrated Tax Amount"
                .Cells(5, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(5, 7).Value = "Central Tax Amount"
                .Cells(5, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(5, 8).Value = "Sales Tax Amount"
                .Cells(5, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 9).Value = "Cess Amount"
                .Cells(5, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 10).Value = "Invoice Amount"
                .Cells(5, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Range("A5:J5").WrapText = True
                .Range("A5:J5").Font.Size = 9
                .Range("A5:J5").Font.Bold = True
                .Range("A5:J5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:J5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:J5").BorderAround(Weight:=Excel.XlBorderWeight.xlThin, ColorIndex:=48, color:=RGB(156, 156, 156))

                ' Cnt starts at 5 and is raised before each write, so the first detail line lands
                ' on row 6. Three lines fill rows 6 to 8.
                Dim Cnt As Integer = 5
                Dim SalesBillNo As String = ""
                For Each dr As DataRow In dsExcelDetail1.Tables(0).Rows
                    Cnt = Cnt + 1
                    ' DoEvents lets the form keep handling messages during the long cell-by-cell
                    ' writes to Excel.
                    Application.DoEvents()
                    .Range("A" & Cnt.ToString() & ":" & "J" & Cnt.ToString()).Font.Size = 9
                    .Range("A" & Cnt.ToString() & ":" & "J" & Cnt.ToString()).Font.Bold = False
                    .Range("A" & Cnt.ToString() & ":" & "J" & Cnt.ToString()).Font.Name = "Times New Roman"
                    .Cells(Cnt, 1).Value = dr("Sales_Bill_Date")
                    .Cells(Cnt, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(Cnt, 2).Value = dr("Customer_Name")
                    .Cells(Cnt, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(Cnt, 3).Value = dr("GSTNo")
                    .Cells(Cnt, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' General leaves the bill number without the two-decimal format used in the
                    ' money columns.
                    .Cells(Cnt, 4).Value = dr("Sales_Bill_No")
                    .Cells(Cnt, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Cnt, 4).NumberFormat = "General"

                    .Cells(Cnt, 5).Value = dr("Total_Amount")
                    .Cells(Cnt, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Cnt, 5).NumberFormat = "#,##0.00"

                    .Cells(Cnt, 6).Value = dr("IGSTAmt")
                    .Cells(Cnt, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(Cnt, 7).Value = dr("VAT_Amount")
                    .Cells(Cnt, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Cnt, 7).NumberFormat = "#,##0.00"

                    .Cells(Cnt, 8).Value = dr("SGSTAmt")
                    .Cells(Cnt, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Cnt, 8).NumberFormat = "#,##0.00"

                    ' Cess is printed only on the first of consecutive rows that share a
                    ' Sales_Bill_No; later rows in that run get a blank cell. Only adjacent rows
                    ' are compared. Bills 101, 101, 102 give cess, blank, cess, but 101, 102, 101
                    ' print the cess of 101 twice.
                    If SalesBillNo <> dr("Sales_Bill_No").ToString() Then
                        .Cells(Cnt, 9).Value = dr("ExciseAmt")
                        .Cells(Cnt, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(Cnt, 9).NumberFormat = "#,##0.00"
                        SalesBillNo = dr("Sales_Bill_No").ToString()
                    Else
                        .Cells(Cnt, 9).Value = ""
                        .Cells(Cnt, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    End If

                    .Cells(Cnt, 10).Value = dr("Net_Amount")
                    .Cells(Cnt, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(Cnt, 10).NumberFormat = "#,##0.00"


                    Application.DoEvents()
                Next
                ' H4 holds the Tsgstamt value, which counts each bill's SGST once rather than
                ' once per detail line.
                .Cells(4, 8).Value = Tsgstamt
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            End With
            ' The cursor is reset before the dialog so no wait cursor shows while the user picks a
            ' file.
            Me.Cursor = Cursors.Default
            Dim m_FileName As String = ""
            Dim oDialog As New SaveFileDialog
            ' The dialog result is not checked. An empty FileName, as left by cancelling, decides
            ' between saving and discarding.
            oDialog.ShowDialog()
            Dim Reply As Boolean = True

            If oDialog.FileName <> "" Then
                ' ".xlsx" is appended to the chosen name unless it already ends with it.
                m_FileName = oDialog.FileName
                If Not m_FileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) Then m_FileName &= ".xlsx"
                Try
                    ' SaveAs on the worksheet writes the whole workbook to the path. Quit then
                    ' ends the Excel instance before its references are released.
                    oSheet.SaveAs(m_FileName)
                    oExcel.Quit()
                    releaseObject(oExcel)
                    releaseObject(oSheet)
                    MessageBox.Show("Report Exported Successfully", Me.Text, MessageBoxButtons.OK)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' On a save failure, or below when no name was given, Excel is shut through
                    ' QuitExcel with the workbook, and the same references are released.
                    QuitExcel(oExcel, oBook)
                    releaseObject(oExcel)
                    releaseObject(oSheet)
                End Try
            Else
                QuitExcel(oExcel, oBook)
                releaseObject(oExcel)
                releaseObject(oSheet)
            End If


        Catch ex As Exception
            ' Catches failures from the query, parsing, counting or sheet building. Excel is shut
            ' only if it had already been started.
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
            If oExcel IsNot Nothing Then
                QuitExcel(oExcel, oBook)
                releaseObject(oExcel)
            End If
        End Try
    End Function

End Class
End Namespace
