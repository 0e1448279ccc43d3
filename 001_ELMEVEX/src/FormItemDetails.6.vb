' Fills the item ledger grid on the form from two stored-procedure calls made through the
' WovenServ service. The first call reads the company header into companyAddress and aborts if it
' returns nothing. The second builds an opening-balance filter from the branch, item, from-date
' and company, then returns the ledger datasets. From those it writes an optional opening-quantity
' row, one grid row per ledger entry, and a bold totals row. The form-level fields pQty, sQty,
' pAmount and sAmount hold the running totals shared between the loop and the totals row.
Namespace ELMEVEX
Partial Public Class FormItemDetails
    Inherits System.Windows.Forms.Form

    Private Function LoadItemLedger()
        Try
            Dim MasterXd As String
            Dim MasterXmL As New Xml.XmlDocument

            Dim objWovenServ As New WovenServ.WovenService
            Dim sqlPara() As WovenServ.SqlParameter

            ' The totals are form-level fields, so they carry over between calls unless cleared.
            ' All four totals are cleared here, and again after a totals row has been written.
            pQty = 0
            sQty = 0
            pAmount = 0
            sAmount = 0
            Dim ds As New DataSet
            ' sp2 serves both calls: it carries @Company_Id first and is then renamed and retyped
            ' as @StrOpeningBal, while sp1 is used only in the second call.
            Dim sp1 As New WovenServ.SqlParameter
            Dim sp2 As New WovenServ.SqlParameter
            Dim ds1 As New DataSet

            sp2.ParameterName = "@Company_Id"
            sp2.DbType = WovenServ.DbType.Int64
            sp2.Value = Val(TextBoxCompany.Tag)

            ' ReDim without Preserve gives a fresh one-slot array, so only the company id goes to
            ' the header procedure.
            ReDim sqlPara(0)
            sqlPara(0) = sp2

            ' The service returns XML; its OuterXml text is turned back into a DataSet by
            ' GetDataSet before any table is read.
            MasterXd = objWovenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", sqlPara).OuterXml
            ds1 = GetDataSet(MasterXd, "")

            If Not ds1 Is Nothing Then
                If ds1.Tables.Count > 0 Then
                    If ds1.Tables(0).Rows.Count > 0 Then
                        ' Builds a single line from the first row's Address1, Address2, City,
                        ' Zip_Code and Banner columns with fixed separators, for example
                        ' "A1,A2,City - 600001, TR No : X".
                        companyAddress = Trim(ds1.Tables(0).Rows(0).Item("Address1")) + "," + Trim(ds1.Tables(0).Rows(0).Item("Address2")) + "," + Trim(ds1.Tables(0).Rows(0).Item("City")) + " - " + Trim(ds1.Tables(0).Rows(0).Item("Zip_Code")) + ", " + "TR No : " + Trim(ds1.Tables(0).Rows(0).Item("Banner"))

                    Else
                        ' Each of the three failure cases ends the function before the ledger
                        ' query, so the grid is left as it was and clearItemsLedger is not called.
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                Else
                    MsgBox("Records Not Found")
                    Exit Function
                End If
            Else
                MsgBox("Records Not Found")
                Exit Function
            End If

            sp1.ParameterName = "@StrCond"
            sp1.DbType = WovenServ.DbType.String
            ' The main row filter comes from Condition("ItemLedger"), while the opening-balance
            ' filter below is assembled here from the form's own selections.
            sp1.Value = Condition("ItemLedger")
            strOpeningBal = ""
            ' The branch and item clauses are added only when their Tag values are non-zero, so
            ' zero or empty tags mean all branches or all items.
            If Val(txtBranchName.Tag) <> 0 Then strOpeningBal = " and Branch_Id =  " & Val(txtBranchName.Tag)
            If Val(TextBoxItem.Tag) <> 0 Then strOpeningBal = strOpeningBal & "and Product_Details_Id = " & Val(TextBoxItem.Tag)
            ' Style 112 renders InvoiceDate as yyyymmdd text, so the string comparison orders
            ' correctly only if DtToYMD yields the same eight-digit form; only invoices strictly
            ' before the from-date count toward the opening balance.
            strOpeningBal = strOpeningBal & " and  convert(varchar(10),InvoiceDate,112) < '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
            ' The company clause uses gblCompId, not the TextBoxCompany.Tag value passed to the
            ' header call.
            strOpeningBal = strOpeningBal & " and Company_Id = " & Val(gblCompId)

            sp2.ParameterName = "@StrOpeningBal"
            sp2.DbType = WovenServ.DbType.String
            sp2.Value = strOpeningBal

            ' The array is resized to two slots holding the condition and the opening-balance
            ' text, in that order.
            ReDim sqlPara(1)
            sqlPara(0) = sp1
            sqlPara(1) = sp2

            MasterXd = objWovenServ.FillDatasetFromProcedure("USP_ItemLedger_Report", sqlPara).OuterXml
            ds = GetDataSet(MasterXd, "")

            ' On an empty result the grid is cleared through clearItemsLedger before the message,
            ' unlike the header checks above.
            If ds Is Nothing Then
                clearItemsLedger()
                MsgBox("Records Not Found")
                Exit Function
            Else
                If ds.Tables.Count = 0 Then
                    clearItemsLedger()
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If ds.Tables(0).Rows.Count = 0 Then
                        clearItemsLedger()
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If

            Dim ds5 As New DataSet
            GridLedgerIW.MaxRows = 0
            ' Two rows beyond the first table's row count are allocated first; later branches
            ' resize the grid again to match the ledger table.
            GridLedgerIW.MaxRows = ds.Tables(0).Rows.Count + 2
            With GridLedgerIW
                ' The opening-quantity row is written only when no customer is selected, that is,
                ' when TextBoxCustomer.Tag evaluates to zero.
                If Val(TextBoxCustomer.Tag) = 0 Then
                    .Row = 1
                    .Col = 1
                    ' The label spans five columns starting at row 1, column 1, so row 1 is
                    ' reserved for the opening balance and ledger rows start at row 2.
                    .AddCellSpan(1, 1, 5, 1)
                    .Text = Trim("Opening Quantity ")
                    .TypeHAlign = 1
                    .FontBold = True
                    .Row = 1
                    .Col = 6
                    .AddCellSpan(1, 1, 6, 1)
                    ' OpeningBal from the first row of table 0 is shown with two decimals; for
                    ' example, 12.5 becomes "12.50".
                    .Text = Format(Val(ds.Tables(0).Rows(0).Item("OpeningBal")), "#0.00")
                    .FontBold = True
                    .Row = 1
                    .Col = 8

                    ' The unit of measure is taken from the last table: table 2 when there are
                    ' three tables, table 1 when there are two, and nothing is written when there
                    ' is only one.
                    If ds.Tables.Count = 3 Then
                        .Text = Trim(ds.Tables(2).Rows(0).Item("UOM_Description"))
                        .FontBold = True

                    ElseIf ds.Tables.Count = 1 Then
                    Else
                        .Text = Trim(ds.Tables(1).Rows(0).Item("UOM_Description"))
                        .FontBold = True

                    End If
                End If
            End With
            Dim i As Integer
            Dim j As Long
            ' With j fixed at 1, grid row j + i + 1 equals i + 2, which places the ledger rows
            ' below the opening-quantity row.
            j = 1

            ' Only two-table and three-table results are laid out. Any other table count leaves
            ' just the opening row and the blank rows sized above, with no totals row.
            If ds.Tables.Count = 2 Then
                ' A ledger table with exactly two columns skips the detail loop. The totals row is
                ' still written, with the totals left at zero.
                If Not ds.Tables(1).Columns.Count = 2 Then
                    With GridLedgerIW
                        ' The grid is resized to the ledger row count plus one. For three ledger
                        ' rows MaxRows becomes 4, the loop runs i = 0 to 2, and it writes grid
                        ' rows 2 to 4.
                        .MaxRows = ds.Tables(1).Rows.Count + 1
                        For i = 0 To GridLedgerIW.MaxRows - 2
                            .Row = j + i + 1
                            .Col = COLType
                            .Text = Trim(ds.Tables(1).Rows(i).Item("Type"))
                            .Row = j + i + 1
                            .Col = COLLedger
                            .Text = Trim(ds.Tables(1).Rows(i).Item("Ledger"))
                            .Row = j + i + 1
                            .Col = COLCuBranch
                            .Text = Trim(ds.Tables(1).Rows(i).Item("Branch_Name"))
                            .Row = j + i + 1
                            .Col = COLInvNo
                            .Text = Trim(ds.Tables(1).Rows(i).Item("InvoiceNo"))
                            ' The invoice id is kept in the cell tag behind the displayed invoice
                            ' number, so other code can read it from the grid without showing it.
                            .CellTag = Trim(ds.Tables(1).Rows(i).Item("InvoiceId"))
                            .Row = j + i + 1
                            .Col = COLInvDate
                            .Text = Trim(ds.Tables(1).Rows(i).Item("InvoiceDate"))
                            .Row = j + i + 1
                            .Col = COLPurQty

                            ' Purchase and Credit rows go to the purchase quantity and amount
                            ' columns and add to pQty and pAmount. Sales and Debit rows go to the
                            ' sales columns and add to sQty and sAmount. Rows of any other type
                            ' fill only the shared columns.
                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Purchase" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                                pQty = pQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                            End If
                            .Row = j + i + 1
                            .Col = COLSalesQty

                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Sales" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                                sQty = sQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                            End If

                            .Row = j + i + 1
                            .Col = COLSalesQty

                            ' Debit reuses the sales quantity cell chosen again on the lines just
                            ' above, so each row fills at most one of the two quantity columns,
                            ' depending on its type.
                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Debit" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                                sQty = sQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                            End If

                            .Row = j + i + 1
                            .Col = COLPurQty

                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Credit" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                                pQty = pQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                            End If

                            .Row = j + i + 1
                            .Col = COLUOM

                            .Text = Trim(ds.Tables(1).Rows(i).Item("UOM_Description"))
                            .Row = j + i + 1
                            .Col = COLRate

                            ' Rate is written through Val, so a non-numeric or empty value shows
                            ' as 0 rather than raising an error.
                            .Text = Val(ds.Tables(1).Rows(i).Item("Rate"))

                            .Row = j + i + 1
                            .Col = COLPurAmt

                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Purchase" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                                pAmount = pAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                            Else
                            End If

                            .Row = j + i + 1
                            .Col = COLPurAmt

                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Credit" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                                pAmount = pAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                            Else
                            End If

                            .Row = j + i + 1
                            .Col = COLSalesAmt

                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Debit" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                                sAmount = sAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                            Else
                            End If

                            .Row = j + i + 1
                            .Col = COLSalesAmt

                            If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Sales" Then
                                .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                                sAmount = sAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                            Else
                            End If

                        Next
                    End With
                End If
                ' Adding two rows leaves one blank row between the last ledger row and the totals
                ' row. With three ledger rows, MaxRows goes from 4 to 6, row 5 stays empty and the
                ' totals go in row 6.
                GridLedgerIW.MaxRows = GridLedgerIW.MaxRows + 2
                Dim row As Integer = GridLedgerIW.MaxRows

                With GridLedgerIW
                    .Row = row
                    .Col = 1
                    ' The label spans columns 1 to 5 of the new last row, matching the
                    ' opening-quantity label in row 1.
                    .AddCellSpan(1, row, 5, 1)
                    .Text = Trim("Total Qty  ")
                    .TypeHAlign = 1
                    .FontBold = True
                    .Row = row
                    .Col = COLPurQty
                    .Text = Format(Val(pQty), "#0.00")
                    .FontBold = True

                    .Row = row
                    .Col = COLSalesQty
                    .Text = Format(Val(sQty), "#0.00")
                    .FontBold = True

                    .Row = row
                    .Col = 8
                    ' The amount label begins at column 8 and spans two columns, sitting beside
                    ' the purchase and sales amount cells that follow.
                    .AddCellSpan(8, row, 2, 1)
                    .Text = Trim("Total Amount  ")
                    .TypeHAlign = 1
                    .FontBold = True

                    .Row = row
                    .Col = COLPurAmt
                    .Text = Format(Val(pAmount), "#0.00")
                    .FontBold = True

                    .Row = row
                    .Col = COLSalesAmt
                    .Text = Format(Val(sAmount), "#0.00")
                    .FontBold = True
                    ' The totals are cleared after they have been written, so the next load
                    ' starts from zero.
                    pQty = 0
                    sQty = 0
                    pAmount = 0
                    sAmount = 0
                End With

            ElseIf ds.Tables.Count = 3 Then
                With GridLedgerIW
                    ' The three-table layout uses the same row arithmetic as the two-table one,
                    ' with two differences: it does not check the column count and it writes no
                    ' branch name column.
                    .MaxRows = ds.Tables(1).Rows.Count + 1
                    For i = 0 To GridLedgerIW.MaxRows - 2
                        .Row = j + i + 1
                        .Col = COLType
                        .Text = Trim(ds.Tables(1).Rows(i).Item("Type"))

                        .Row = j + i + 1
                        .Col = COLLedger
                        .Text = Trim(ds.Tables(1).Rows(i).Item("Ledger"))

                        .Row = j + i + 1
                        .Col = COLInvNo
                        .Text = Trim(ds.Tables(1).Rows(i).Item("InvoiceNo"))
                        .CellTag = Trim(ds.Tables(1).Rows(i).Item("InvoiceId"))

                        .Row = j + i + 1
                        .Col = COLInvDate
                        .Text = Trim(ds.Tables(1).Rows(i).Item("InvoiceDate"))

                        .Row = j + i + 1
                        .Col = COLPurQty

                        ' The type mapping matches the two-table branch, so changes to which types
                        ' count as purchase or sales must be made in both loops to keep the totals
                        ' consistent.
                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Purchase" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                            pQty = pQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                        End If
                        .Row = j + i + 1
                        .Col = COLSalesQty
                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Sales" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                            sQty = sQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                        End If
                        .Row = j + i + 1
                        .Col = COLSalesQty
                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Debit" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                            sQty = sQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                        End If

                        .Row = j + i + 1
                        .Col = COLPurQty
                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Credit" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Qty"))
                            pQty = pQty + Val(ds.Tables(1).Rows(i).Item("Qty"))
                        End If

                        .Row = j + i + 1
                        .Col = COLUOM

                        .Text = Trim(ds.Tables(1).Rows(i).Item("UOM_Description"))
                        .Row = j + i + 1
                        .Col = COLRate

                        .Text = Val(ds.Tables(1).Rows(i).Item("Rate"))

                        .Row = j + i + 1
                        .Col = COLPurAmt

                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Purchase" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                            pAmount = pAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                        Else
                        End If

                        .Row = j + i + 1
                        .Col = COLPurAmt

                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Credit" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                            pAmount = pAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                        Else
                        End If

                        .Row = j + i + 1
                        .Col = COLSalesAmt

                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Debit" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                            sAmount = sAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                        Else
                        End If

                        .Row = j + i + 1
                        .Col = COLSalesAmt

                        If Trim(ds.Tables(1).Rows(i).Item("Type")) = "Sales" Then
                            .Text = Val(ds.Tables(1).Rows(i).Item("Amount"))
                            sAmount = sAmount + Val(ds.Tables(1).Rows(i).Item("Amount"))
                        Else
                        End If
                    Next
                End With
                ' As in the two-table branch, the totals row is placed one blank row below the
                ' data.
                GridLedgerIW.MaxRows = GridLedgerIW.MaxRows + 2
                Dim row As Integer = GridLedgerIW.MaxRows

                With GridLedgerIW
                    .Row = row
                    .Col = 1
                    .AddCellSpan(1, row, 5, 1)
                    .Text = Trim("Total Qty  ")
                    .TypeHAlign = 1
                    .FontBold = True
                    .Row = row
                    .Col = COLPurQty
                    .Text = Format(Val(pQty), "#0.00")
                    .FontBold = True

                    .Row = row
                    .Col = COLSalesQty
                    .Text = Format(Val(sQty), "#0.00")
                    .FontBold = True

                    .Row = row
                    .Col = 8
                    .AddCellSpan(8, row, 2, 1)
                    .Text = Trim("Total Amount  ")
                    .TypeHAlign = 1
                    .FontBold = True

                    .Row = row
                    .Col = COLPurAmt
                    .Text = Format(Val(pAmount), "#0.00")
                    .FontBold = True

                    .Row = row
                    .Col = COLSalesAmt
                    .Text = Format(Val(sAmount), "#0.00")
                    .FontBold = True
                    ' The totals are cleared only after both branches have written their totals
                    ' row. A branch that is skipped, or an exception, leaves them as they were
                    ' until the next call clears them at the start.
                    pQty = 0
                    sQty = 0
                    pAmount = 0
                    sAmount = 0
                End With
            End If

        Catch ex As Exception
            ' Any exception, such as a missing column name or a failed service call, is shown as a
            ' message and ends the load. Rows written before the failure stay in the grid.
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function

End Class
End Namespace
