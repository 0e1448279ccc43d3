' Two purchase receipt lookups that follow the same sequence. Each fills the shared arrays
' StrColName, StrColCap and StrColWidth, which run in parallel by index (field name, caption,
' width). It then builds a SQL string in HelpQry with the caller's condition appended, opens a
' help dialog, and copies rows from the class-level HelpDT into a result value. The multi version
' copies every row of HelpDT into parallel arrays. The report version copies only the first row
' into single fields. Both fill the shared fields before the dialog is created, read HelpDT only
' after the dialog is disposed, use Ret to tell whether data came back, and show any exception in
' a message box instead of passing it on.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Returns one array slot per row of HelpDT, so every array in the result has the same length
    ''' and index i in each array belongs to the same receipt row.
    ''' </summary>
    Function ELMEVEX_POReceiptMultiHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal column As String = "") As ELMEVEX_POReceiptTypeMulti
        ' Indexes 0 to 26 are filled. A given index describes the same column in all three arrays,
        ' so a new column must go at the same index in each array and also in the select list of
        ' HelpQry.
        StrColName = New Object(27) {}
        StrColCap = New Object(27) {}
        StrColWidth = New Object(27) {}
        StrColName(0) = "PO_Receipt_Id"
        StrColName(1) = "PO_Receipt_No"
        StrColName(2) = "PO_Receipt_Date"
        StrColName(3) = "DC_No"
        StrColName(4) = "DC_Date"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "Customer_Code"
        StrColName(7) = "Customer_Name"
        StrColName(8) = "Remarks"
        StrColName(9) = "Total_Amount"
        StrColName(10) = "Net_Amount"
        StrColName(11) = "Update_Bill_Amount"
        StrColName(12) = "Update_Debit_Note_Amount"
        StrColName(13) = "PurBill_Raised"
        StrColName(14) = "Branch_Id"
        StrColName(15) = "Branch_Name"
        StrColName(16) = "LandingCost"
        StrColName(17) = "Currency"
        StrColName(18) = "GRNType"
        StrColName(19) = "CURRENCY_ID"
        StrColName(20) = "Total_Amount_AED"
        StrColName(21) = "Discount_Amount_AED"
        StrColName(22) = "VAT_Amount_AED"
        StrColName(23) = "Net_Amount_AED"
        StrColName(24) = "EXCHANGE_RATE"
        StrColName(25) = "Warehouse_Id"
        StrColName(26) = "Warehouse_Name"

        ' Customer_Code and Customer_Name get supplier captions because the query joins the
        ' supplier through the customer master (PRH.Supplier_ID=SM.Customer_Id).
        StrColCap(0) = "PO Receipt Id"
        StrColCap(1) = "PO Receipt No"
        StrColCap(2) = "PO Receipt Date"
        StrColCap(3) = "DC No"
        StrColCap(4) = "DC Date"
        StrColCap(5) = "Supplier Id"
        StrColCap(6) = "Supplier Code"
        StrColCap(7) = "Supplier Name"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "Total Amount"
        StrColCap(10) = "Net Amount"
        StrColCap(11) = "Purchase Bill Amount"
        StrColCap(12) = "Debit Note Amount"
        StrColCap(13) = "PurBill_Raised"
        StrColCap(14) = "Branch_Id"
        StrColCap(15) = "Branch_Name"
        StrColCap(16) = "LandingCost"
        StrColCap(17) = "Currency"
        StrColCap(18) = "GRNType"
        StrColCap(19) = "CURRENCY_ID"
        StrColCap(20) = "Total_Amount_AED"
        StrColCap(21) = "Discount_Amount_AED"
        StrColCap(22) = "VAT_Amount_AED"
        StrColCap(23) = "Net_Amount_AED"
        StrColCap(24) = "EXCHANGE_RATE"
        StrColCap(25) = "Warehouse_Id"
        StrColCap(26) = "Warehouse_Name"

        StrColWidth(0) = 20
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0

        ' Style 103 turns each date into a dd/mm/yyyy string. The warehouse join is a left outer
        ' join with isnull, so a receipt with no warehouse still appears, with 0 and an empty
        ' name. The supplier, branch and currency joins sit in the WHERE clause, so they behave as
        ' inner joins and drop a receipt that has no match in any one of those tables.
        HelpQry = " Select PO_Receipt_Id,PO_Receipt_No,convert(varchar(10),PO_Receipt_Date,103) as PO_Receipt_Date,DC_No," & _
                    "convert(varchar(10),DC_Date,103) as DC_Date ,PRH.Supplier_Id,Customer_Code, Customer_Name,Remarks,Total_Amount," & _
                    "Net_Amount,Update_Bill_Amount,Update_Debit_Note_Amount,PurBill_Raised,BRL.Branch_Id,BRL.Branch_Name,LandingCost," & _
                    "CU.Currency,PRH.GRNType,PRH.CURRENCY_ID,PRH.Total_Amount_AED,Discount_Amount_AED,VAT_Amount_AED,Net_Amount_AED,CU.EXCHANGE_RATE" & _
                    ",isnull(PRH.Warehouse_Id,0) Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name " & _
                    " from ELMEVEX_PURCHASE_RECEIPT_HEADER as PRH left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on PRH.Warehouse_Id=WR.Warehouse_Id,ELMEVEX_Customer_MST as SM,ELMEVEX_COMPANY_BRANCH as BRL,CurrencyMaster As CU " & _
                    "Where PRH.Supplier_ID=SM.Customer_Id and PRH.Branch_Id=BRL.Branch_Id and PRH.CURRENCY_ID =CU.CurrencyId "

        ' StrCond is glued straight after the last WHERE test, so it has to begin with a keyword,
        ' for example " and PRH.Branch_Id=2". The empty default leaves the base query unchanged.
        HelpQry += StrCond

        Dim frm As New frmHelpmulti
        ' The dialog is shown only when PopulateControls returns True. Otherwise the form is
        ' disposed unseen and HelpDT is read as it stands.
        If frm.PopulateControls(1, " Item Receipt Help", 1, Trim(StrDefText)) = True Then
            frm.ShowDialog()
        End If
        frm.Dispose()
        Dim vAllItems As ELMEVEX_POReceiptTypeMulti
        Try
            ' If HelpDT is Nothing, reading Rows throws and the Catch below handles it. With zero
            ' rows every array stays Nothing and Ret keeps its default.
            If HelpDT.Rows.Count <> 0 Then
                ' iCount is an upper bound, not a count. For 3 rows iCount is 2, and New Long(2)
                ' gives the three slots 0, 1 and 2.
                Dim iCount As Integer = HelpDT.Rows.Count - 1
                vAllItems.PO_Receipt_Id = New Long(iCount) {}
                vAllItems.PO_Receipt_No = New Long(iCount) {}
                vAllItems.PO_Receipt_Date = New String(iCount) {}
                vAllItems.DC_No = New String(iCount) {}
                vAllItems.DC_Date = New String(iCount) {}
                vAllItems.Supplier_Id = New Long(iCount) {}
                vAllItems.Supplier_Name = New String(iCount) {}
                vAllItems.Supplier_Code = New Long(iCount) {}
                vAllItems.Remarks = New String(iCount) {}
                vAllItems.Total_Amount = New Double(iCount) {}
                vAllItems.Net_Amount = New Double(iCount) {}
                vAllItems.Update_Bill_Amount = New Double(iCount) {}
                vAllItems.Update_Debit_Note_Amount = New Double(iCount) {}
                vAllItems.PurBill_Raised = New String(iCount) {}
                vAllItems.Branch_Id = New Long(iCount) {}
                vAllItems.Branch_Name = New String(iCount) {}
                vAllItems.LandingCost = New Double(iCount) {}
                vAllItems.Currency = New String(iCount) {}
                vAllItems.GRNType = New String(iCount) {}
                vAllItems.CURRENCY_ID = New Long(iCount) {}
                vAllItems.Total_Amount_AED = New Double(iCount) {}
                vAllItems.Discount_Amount_AED = New Double(iCount) {}
                vAllItems.VAT_Amount_AED = New Double(iCount) {}
                vAllItems.Net_Amount_AED = New Double(iCount) {}
                vAllItems.EXCHANGE_RATE = New Double(iCount) {}
                vAllItems.WarehouseID = New Long(iCount) {}
                vAllItems.WarehouseName = New String(iCount) {}

                For iLoop As Integer = 0 To iCount
                    ' Val reads only the leading number of the value, so "123AB" becomes 123 and
                    ' "AB12" becomes 0. Column lookups such as "DC_NO" or "SUPPLIER_ID" still find
                    ' DC_No and Supplier_Id, because DataRow name lookup falls back to a
                    ' case-insensitive match.
                    vAllItems.PO_Receipt_Id(iLoop) = Val(HelpDT.Rows(iLoop)("PO_Receipt_Id"))
                    vAllItems.PO_Receipt_No(iLoop) = Val(HelpDT.Rows(iLoop)("PO_Receipt_No"))
                    ' The date fields already arrive as dd/mm/yyyy text from the query, so they
                    ' are only trimmed here and not parsed.
                    vAllItems.PO_Receipt_Date(iLoop) = Trim(HelpDT.Rows(iLoop)("PO_Receipt_Date"))
                    vAllItems.DC_No(iLoop) = Trim(HelpDT.Rows(iLoop)("DC_NO"))
                    vAllItems.DC_Date(iLoop) = Trim(HelpDT.Rows(iLoop)("DC_Date"))
                    vAllItems.Supplier_Id(iLoop) = Val(HelpDT.Rows(iLoop)("SUPPLIER_ID"))
                    vAllItems.Supplier_Name(iLoop) = Trim(HelpDT.Rows(iLoop)("Customer_NAME"))
                    vAllItems.Supplier_Code(iLoop) = Val(HelpDT.Rows(iLoop)("Customer_CODE"))
                    vAllItems.Remarks(iLoop) = Trim(HelpDT.Rows(iLoop)("REMARKS"))
                    vAllItems.Total_Amount(iLoop) = Val(HelpDT.Rows(iLoop)("TOTAL_AMOUNT"))
                    vAllItems.Net_Amount(iLoop) = Val(HelpDT.Rows(iLoop)("Net_Amount"))
                    vAllItems.Update_Bill_Amount(iLoop) = Val(HelpDT.Rows(iLoop)("Update_Bill_Amount"))
                    vAllItems.Update_Debit_Note_Amount(iLoop) = Val(HelpDT.Rows(iLoop)("Update_Debit_Note_Amount"))
                    vAllItems.PurBill_Raised(iLoop) = Trim(HelpDT.Rows(iLoop)("PurBill_Raised"))
                    vAllItems.Branch_Id(iLoop) = Val(HelpDT.Rows(iLoop)("Branch_Id"))
                    vAllItems.Branch_Name(iLoop) = Trim(HelpDT.Rows(iLoop)("Branch_Name"))
                    vAllItems.LandingCost(iLoop) = Val(HelpDT.Rows(iLoop)("LandingCost"))
                    vAllItems.Currency(iLoop) = Trim(HelpDT.Rows(iLoop)("Currency"))
                    vAllItems.GRNType(iLoop) = Trim(HelpDT.Rows(iLoop)("GRNType"))
                    vAllItems.CURRENCY_ID(iLoop) = Val(HelpDT.Rows(iLoop)("CURRENCY_ID"))
                    vAllItems.Total_Amount_AED(iLoop) = Val(HelpDT.Rows(iLoop)("Total_Amount_AED"))
                    vAllItems.Discount_Amount_AED(iLoop) = Val(HelpDT.Rows(iLoop)("Discount_Amount_AED"))
                    vAllItems.VAT_Amount_AED(iLoop) = Val(HelpDT.Rows(iLoop)("VAT_Amount_AED"))
                    vAllItems.Net_Amount_AED(iLoop) = Val(HelpDT.Rows(iLoop)("Net_Amount_AED"))
                    vAllItems.EXCHANGE_RATE(iLoop) = Val(HelpDT.Rows(iLoop)("EXCHANGE_RATE"))
                    ' The warehouse values cannot be database nulls because the query wraps them
                    ' in isnull.
                    vAllItems.WarehouseID(iLoop) = Val(HelpDT.Rows(iLoop)("Warehouse_Id"))
                    vAllItems.WarehouseName(iLoop) = Trim(HelpDT.Rows(iLoop)("Warehouse_Name"))
                Next
                ' Ret is set only after the loop has copied every row. An exception partway
                ' through therefore leaves it at its default.
                vAllItems.Ret = True
            End If
        Catch ex As Exception
            ' The whole exception text is shown, and whatever vAllItems holds at that point is
            ' still returned.
            MsgBox(ex.ToString)
        End Try
        Return vAllItems
    End Function
    ''' <summary>
    ''' Same pattern as the multi lookup, but it returns only the first row of HelpDT as single
    ''' values and adds the purchase order the receipt is linked to.
    ''' </summary>
    Function ELMEVEX_POReceiptReportHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POReceiptType
        ' Indexes 0 to 15 are filled. Widths 1 to 4, 7 and 10 are the only non-zero ones.
        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}
        StrColName(0) = "PO_Receipt_Id"
        StrColName(1) = "PO_Receipt_No"
        StrColName(2) = "PO_Receipt_Date"
        StrColName(3) = "DC_No"
        StrColName(4) = "DC_Date"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "Customer_Code"
        StrColName(7) = "Customer_Name"
        StrColName(8) = "Remarks"
        StrColName(9) = "Total_Amount"
        StrColName(10) = "Net_Amount"
        StrColName(11) = "Update_Bill_Amount"
        StrColName(12) = "Update_Debit_Note_Amount"
        StrColName(13) = "SpecialDiscountAmount"
        StrColName(14) = "PO_Id"
        StrColName(15) = "PO_No"
        StrColCap(0) = "PO Receipt Id"
        StrColCap(1) = "PO Receipt No"
        StrColCap(2) = "PO Receipt Date"
        StrColCap(3) = "DC No"
        StrColCap(4) = "DC Date"
        StrColCap(5) = "Supplier Id"
        StrColCap(6) = "Supplier Code"
        StrColCap(7) = "Supplier Name"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "Total Amount"
        StrColCap(10) = "Net Amount"
        StrColCap(11) = "Purchase Bill Amount"
        StrColCap(12) = "Debit Note Amount"
        StrColCap(13) = "SpecialDiscountAmount"
        StrColCap(14) = "PO_Id"
        StrColCap(15) = "PO_No"
        StrColWidth(0) = 0
        StrColWidth(1) = 50
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 170
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0

        ' The receipt is linked through its detail lines to PO detail and PO header rows, and the
        ' PO supplier must equal the receipt supplier. A receipt with no detail line matching a PO
        ' detail is left out. DISTINCT collapses repeated detail lines, but a receipt that draws
        ' on two POs still yields two rows, one for each PO_Id. Customer_Code and Customer_Name
        ' are aliased here as Supplier_Code and Supplier_Name.
        HelpQry = " Select DISTINCT PRH.PO_Receipt_Id,PRH.PO_Receipt_No,convert(varchar(10),PO_Receipt_Date,103) as PO_Receipt_Date,DC_No,convert(varchar(10),DC_Date,103) as DC_Date ,PRH.Supplier_Id,Customer_Code as Supplier_Code, Customer_Name as Supplier_Name,PRH.Remarks,PRH.Total_Amount,PRH.Net_Amount,Update_Bill_Amount,Update_Debit_Note_Amount,PH.PO_Id,PH.PO_No" & _
                  " from ELMEVEX_PURCHASE_RECEIPT_HEADER as PRH,ELMEVEX_CUSTOMER_MST as SM,ELMEVEX_PO_HEADER AS PH,ELMEVEX_PURCHASE_RECEIPT_DETAIL PRD,ELMEVEX_PO_DETAIL PD " & _
                  " Where PRH.Supplier_ID=SM.Customer_Id and PH.Supplier_ID=PRH.Supplier_ID AND PRD.PO_Receipt_Id=PRH.PO_Receipt_Id AND PRD.PO_Detail_Id=PD.PO_Detail_Id AND PH.PO_Id=PD.PO_Id "
        ' The same rule applies as above: StrCond is appended directly after the last WHERE test
        ' and needs a leading keyword such as "and".
        HelpQry += StrCond

        Dim frm As New frmHelp
        ' Same show-only-when-populated step as the multi lookup, using frmHelp and an extra True
        ' argument.
        If frm.PopulateControls(1, " IR Receipt Help", 1, Trim(StrDefText), True) = True Then
            frm.ShowDialog()
        End If
        frm.Dispose()

        Dim vHead As ELMEVEX_POReceiptType
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set True before any field is read. The Catch therefore has to reset it if
                ' a later read fails.
                vHead.Ret = True
                vHead.PO_Receipt_Id = Val(HelpDT.Rows(0)("PO_Receipt_Id"))
                vHead.PO_Receipt_No = Val(HelpDT.Rows(0)("PO_Receipt_No"))
                vHead.PO_Receipt_Date = Trim(HelpDT.Rows(0)("PO_Receipt_Date"))
                ' ToString turns a database null into an empty string before Trim, so a receipt
                ' with no DC number or remarks does not fail here.
                vHead.DC_No = Trim(HelpDT.Rows(0)("DC_NO").ToString)
                vHead.DC_Date = Trim(HelpDT.Rows(0)("DC_Date").ToString)
                vHead.Supplier_Id = Val(HelpDT.Rows(0)("SUPPLIER_ID"))
                ' Supplier name and code are read by position because the query aliases them.
                ' Positions 7 and 6 are Supplier_Name and Supplier_Code in the select list, so
                ' reordering that list changes what these two lines read.
                vHead.Supplier_Name = Trim(HelpDT.Rows(0).Item(7))
                vHead.Supplier_Code = Val(HelpDT.Rows(0).Item(6))
                vHead.Remarks = Trim(HelpDT.Rows(0)("REMARKS").ToString)
                vHead.Total_Amount = Val(HelpDT.Rows(0)("TOTAL_AMOUNT"))
                vHead.Net_Amount = Val(HelpDT.Rows(0)("Net_Amount"))
                vHead.Update_Bill_Amount = Val(HelpDT.Rows(0)("Update_Bill_Amount"))
                vHead.Update_Debit_Note_Amount = Val(HelpDT.Rows(0)("Update_Debit_Note_Amount"))
                ' When DISTINCT leaves several PO rows for one receipt, the PO_Id taken is the one
                ' in whichever row comes first in HelpDT.
                vHead.PO_Id = Val(HelpDT.Rows(0)("PO_Id"))

            End If
        Catch ex As Exception
            ' This undoes the early Ret = True, so a failed read reports no result, even though
            ' fields assigned before the failure keep their values.
            vHead.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return vHead
    End Function
End Class
End Namespace
