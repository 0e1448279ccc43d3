' Shows a lookup dialog of purchase receipt headers and returns the chosen receipt as an
' ELMEVEX_POReceiptType. It fills three index-parallel arrays with column names, captions and
' widths, builds the SQL text in HelpQry with the caller's condition appended, and opens frmHelp.
' After the dialog closes, the first row of HelpDT is copied field by field into the result, and
' Ret stays False when HelpDT has no rows. The arrays, HelpQry and HelpDT are declared outside
' this method, so they must be set before PopulateControls runs and HelpDT read after ShowDialog
' returns.
Imports ADODB

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog. StrCond is appended to the WHERE clause
    ''' exactly as given, so it must start with its own connector, e.g. " and PRH.Branch_Id=3", or
    ''' the SQL will not parse.
    ''' </summary>
    Public Function ELMEVEX_POReceiptHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POReceiptType

        ' Gives 33 slots per array (0 to 32). Slot i of each array describes the same column, and
        ' each StrColName entry must match a column name produced by HelpQry. Adding a column
        ' means raising 32 in all three arrays and extending the SELECT.
        ReDim StrColName(32), StrColCap(32), StrColWidth(32)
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
        StrColName(27) = "POType"
        StrColName(28) = "ExciseAmt"
        StrColName(29) = "RoundOff"
        StrColName(30) = "RoundOffAmt"
        StrColName(31) = "Registertype"
        StrColName(32) = "Round_off_status"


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
        StrColCap(27) = "POType"
        StrColCap(28) = "ExciseAmt"
        StrColCap(29) = "RoundOff"
        StrColCap(30) = "RoundOffAmt"
        StrColCap(31) = "Registertype"
        StrColCap(32) = "Round_off_status"


        ' A width of 0 keeps the column hidden. Only columns 1 to 4, 6, 7 and 10 to 12 get a width
        ' here, but the hidden ones are still read back into the result below.
        StrColWidth(0) = 0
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
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0

        ' Style 103 turns both dates into dd/mm/yyyy text. The left join to the detail table
        ' repeats a header once per detail line, and DISTINCT collapses the repeats because no
        ' detail column is selected. Customer, branch and currency are inner joins made through
        ' the WHERE clause, so a receipt missing any of them never appears. Warehouse uses isnull,
        ' which gives 0 and an empty name.
        HelpQry = " Select distinct prh.PO_Receipt_Id,PO_Receipt_No,convert(varchar(10),PO_Receipt_Date,103) as PO_Receipt_Date,DC_No,convert(varchar(10),DC_Date,103) as DC_Date ,PRH.Supplier_Id,Customer_Code," & _
                   " Customer_Name,Remarks,Total_Amount,Net_Amount,Update_Bill_Amount,Update_Debit_Note_Amount,PurBill_Raised" & _
                   ",BRL.Branch_Id,BRL.Branch_Name,LandingCost,CU.Currency,PRH.GRNType,PRH.CURRENCY_ID,PRH.Total_Amount_AED,Discount_Amount_AED,VAT_Amount_AED,Net_Amount_AED" & _
                   ",CU.EXCHANGE_RATE,isnull(PRH.Warehouse_Id,0) Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name,POType,ExciseAmt,RoundOff,RoundOffAmt,sm.Registertype,Round_off_status  " & _
                   "from ELMEVEX_PURCHASE_RECEIPT_HEADER as PRH " & _
                   "left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on PRH.Warehouse_Id=WR.Warehouse_Id " & _
                   "left outer join ELMEVEX_PURCHASE_RECEIPT_detail as prd on prd.PO_Receipt_Id=prh.PO_Receipt_Id " & _
                   ",ELMEVEX_Customer_MST as SM,ELMEVEX_COMPANY_BRANCH as BRL,CurrencyMaster As CU" & _
                   " Where PRH.Supplier_ID=SM.Customer_Id and PRH.Branch_Id=BRL.Branch_Id and PRH.CURRENCY_ID =CU.CurrencyId "

        ' Nothing is inserted between the fixed WHERE text and StrCond, such as a space or AND.
        HelpQry = HelpQry & StrCond

        Dim LocalELMEVEX_POReceiptType As New ELMEVEX_POReceiptType
        Dim FrmObj As New frmHelp

        ' The dialog opens modally only when PopulateControls returns True. HelpDT is read below
        ' either way.
        If FrmObj.PopulateControls(1, " Item Receipt Help", 1, Trim(StrDefText), True) = True Then
            FrmObj.ShowDialog()
        End If
        ' The form is disposed before the selection is read, so the chosen row has to live in
        ' HelpDT, not on the form.
        FrmObj.Dispose()

        Try

            ' Only row 0 is used, even if HelpDT holds more rows.
            If HelpDT.Rows.Count <> 0 Then
                LocalELMEVEX_POReceiptType.Ret = True
                LocalELMEVEX_POReceiptType.PO_Receipt_Id = Val(HelpDT.Rows(0).Item("PO_Receipt_Id"))
                ' Val keeps only the leading numeric part. "12A" gives 12 and "A12" gives 0.
                LocalELMEVEX_POReceiptType.PO_Receipt_No = Val(HelpDT.Rows(0).Item("PO_Receipt_No"))
                LocalELMEVEX_POReceiptType.PO_Receipt_Date = Trim(CStr(HelpDT.Rows(0).Item("PO_Receipt_Date")))

                ' Appending "" turns a DBNull into an empty string before CStr. Fields read
                ' without it, such as Customer_Name or Branch_Name, make CStr throw on NULL and
                ' send control to the Catch block.
                LocalELMEVEX_POReceiptType.DC_No = Trim(CStr(HelpDT.Rows(0).Item("DC_NO") & ""))
                LocalELMEVEX_POReceiptType.DC_Date = Trim(CStr(HelpDT.Rows(0).Item("DC_Date") & ""))
                LocalELMEVEX_POReceiptType.Supplier_Id = Val(HelpDT.Rows(0).Item("SUPPLIER_ID"))
                LocalELMEVEX_POReceiptType.Supplier_Name = Trim(CStr(HelpDT.Rows(0).Item("Customer_NAME")))
                ' The code is read through Val, so a code such as "S001" comes back as 0.
                LocalELMEVEX_POReceiptType.Supplier_Code = Val(HelpDT.Rows(0).Item("Customer_CODE"))
                LocalELMEVEX_POReceiptType.Remarks = Trim(CStr(HelpDT.Rows(0).Item("REMARKS") & ""))

                LocalELMEVEX_POReceiptType.Total_Amount = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT"))
                LocalELMEVEX_POReceiptType.Net_Amount = Val(HelpDT.Rows(0).Item("Net_Amount"))
                LocalELMEVEX_POReceiptType.Update_Bill_Amount = Val(HelpDT.Rows(0).Item("Update_Bill_Amount"))
                LocalELMEVEX_POReceiptType.Update_Debit_Note_Amount = Val(HelpDT.Rows(0).Item("Update_Debit_Note_Amount"))
                LocalELMEVEX_POReceiptType.PurBill_Raised = Trim(CStr(HelpDT.Rows(0).Item("PurBill_Raised")))

                LocalELMEVEX_POReceiptType.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                LocalELMEVEX_POReceiptType.Branch_Name = Trim(CStr(HelpDT.Rows(0).Item("Branch_Name")))
                LocalELMEVEX_POReceiptType.LandingCost = Val(HelpDT.Rows(0).Item("LandingCost"))
                LocalELMEVEX_POReceiptType.Currency = Trim(CStr(HelpDT.Rows(0).Item("Currency")))
                LocalELMEVEX_POReceiptType.GRNType = Trim(CStr(HelpDT.Rows(0).Item("GRNType")))
                LocalELMEVEX_POReceiptType.CURRENCY_ID = Val(HelpDT.Rows(0).Item("CURRENCY_ID"))
                ' The _AED amounts come from the receipt header. EXCHANGE_RATE comes from
                ' CurrencyMaster, so it is the rate currently stored for that currency.
                LocalELMEVEX_POReceiptType.Total_Amount_AED = Val(HelpDT.Rows(0).Item("Total_Amount_AED"))
                LocalELMEVEX_POReceiptType.Discount_Amount_AED = Val(HelpDT.Rows(0).Item("Discount_Amount_AED"))
                LocalELMEVEX_POReceiptType.VAT_Amount_AED = Val(HelpDT.Rows(0).Item("VAT_Amount_AED"))
                LocalELMEVEX_POReceiptType.Net_Amount_AED = Val(HelpDT.Rows(0).Item("Net_Amount_AED"))
                LocalELMEVEX_POReceiptType.EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))
                ' The isnull in the query makes this 0 and the name empty when the receipt has no
                ' warehouse.
                LocalELMEVEX_POReceiptType.WarehouseID = Val(HelpDT.Rows(0).Item("Warehouse_Id"))
                LocalELMEVEX_POReceiptType.WarehouseName = Trim(CStr(HelpDT.Rows(0).Item("Warehouse_Name")))
                LocalELMEVEX_POReceiptType.POType = Trim(CStr(HelpDT.Rows(0).Item("POType")))
                ' ExciseAmt and RoundOff are kept as trimmed text, while RoundOffAmt goes through
                ' Val and becomes numeric.
                LocalELMEVEX_POReceiptType.ExciseAmt = Trim(CStr(HelpDT.Rows(0).Item("ExciseAmt")))
                LocalELMEVEX_POReceiptType.Roundoff = Trim(CStr(HelpDT.Rows(0).Item("RoundOff")))
                LocalELMEVEX_POReceiptType.RoundAmt = Val(HelpDT.Rows(0).Item("RoundOffAmt"))
                LocalELMEVEX_POReceiptType.Registertype = Trim(CStr(HelpDT.Rows(0).Item("Registertype")))
                LocalELMEVEX_POReceiptType.Roundoffstatus = Trim(CStr(HelpDT.Rows(0).Item("Round_off_status")))
            End If
        Catch ex As Exception
            ' After an exception every field goes back to its default, so the caller gets Ret
            ' False.
            LocalELMEVEX_POReceiptType = New ELMEVEX_POReceiptType
            ' Shows the full exception text, including the stack trace, to the user.
            MsgBox(ex.ToString)
        End Try

        ' Ret is True only when a row was present and every field converted without an exception.
        Return LocalELMEVEX_POReceiptType

    End Function

End Class
End Namespace
