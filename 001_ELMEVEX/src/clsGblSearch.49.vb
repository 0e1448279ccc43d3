' Three lookup helpers follow one shared pattern. Each one loads the class-level column arrays
' StrColName, StrColCap and StrColWidth and the query text HelpQry, then opens a modal frmHelp.
' After the dialog closes, it copies the first row of the shared HelpDT table into a typed result.
' Because the arrays, HelpQry and HelpDT belong to the class, the steps must run in order: fill
' the arrays and HelpQry, then call PopulateControls, then read HelpDT. One helper returns a
' purchase receipt with its product line, one returns a receipt header with warehouse and
' currency, and one returns a receipt detail line for a material return grid.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Looks up a purchase receipt joined to its supplier, purchase order and product line. The
    ''' result's Ret is True when HelpDT has a row after the dialog, and False when reading that row
    ''' throws.
    ''' </summary>
    Function ELMEVEX_POReceiptReportItemHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POReceiptType
        ' ReDim 20 gives slots 0 to 20, but only 0 to 17 are filled below, so the last three stay
        ' Nothing or 0. These arrays are shared state, so each call replaces whatever an earlier
        ' helper left in them.
        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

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
        StrColName(16) = "Product_Details_Id"
        StrColName(17) = "Product_Details_Description"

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
        StrColCap(16) = "Product_Details_Id"
        StrColCap(17) = "Product_Details_Description"

        ' Every column is given width 0 except the product description, which gets 400.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 400


        ' Style 103 in convert turns both dates into dd/mm/yyyy text, so the result fields get
        ' strings rather than dates. Customer_Code and Customer_Name are aliased to Supplier_Code
        ' and Supplier_Name, which is why the reader below takes those two by position.
        HelpQry = " Select DISTINCT PRH.PO_Receipt_Id,PRH.PO_Receipt_No,convert(varchar(10),PO_Receipt_Date,103) as PO_Receipt_Date,DC_No,convert(varchar(10),DC_Date,103) as DC_Date ,PRH.Supplier_Id,Customer_Code as Supplier_Code, Customer_Name as Supplier_Name,PRH.Remarks,PRH.Total_Amount,PRH.Net_Amount,Update_Bill_Amount,Update_Debit_Note_Amount,PH.PO_Id,PH.PO_No,PRO.Product_Details_Id,PRO.Product_Details_Description  from ELMEVEX_PURCHASE_RECEIPT_HEADER as PRH,ELMEVEX_CUSTOMER_MST as SM,ELMEVEX_PO_HEADER AS PH,ELMEVEX_View_Product_Details as PRO left outer join ELMEVEX_PURCHASE_RECEIPT_DETAIL PRD on PRO.Product_Details_Id =PRD.Product_Details_Id ,ELMEVEX_PO_DETAIL PD  Where PRH.Supplier_ID=SM.Customer_Id and PH.Supplier_ID=PRH.Supplier_ID AND PRD.PO_Receipt_Id=PRH.PO_Receipt_Id AND PRD.PO_Detail_Id=PD.PO_Detail_Id AND PH.PO_Id=PD.PO_Id "
        ' StrCond is appended straight after the last WHERE predicate and before Order by. A
        ' non-empty condition therefore has to begin with a connective such as AND. An empty
        ' default leaves the query unchanged.
        HelpQry = HelpQry & StrCond
        ' Sorting by PO_Receipt_Id descending puts the newest receipts first in the list.
        HelpQry = HelpQry & " Order by PRH.PO_Receipt_Id Desc"

        Dim hlp As New frmHelp
        ' ShowDialog runs only when PopulateControls reports True. Dispose runs either way, and
        ' HelpDT is read afterwards whether or not the dialog was shown.
        If hlp.PopulateControls((17), " Product Help", 1, Trim(StrDefText)) = True Then
            hlp.ShowDialog()
        End If
        hlp.Dispose()

        Dim objPOReceipt As New ELMEVEX_POReceiptType
        Try
            ' With zero rows nothing is assigned, so every field, Ret included, keeps the value a
            ' new ELMEVEX_POReceiptType starts with.
            If HelpDT.Rows.Count <> 0 Then
                objPOReceipt.Ret = True
                objPOReceipt.PO_Receipt_Id = Val(HelpDT.Rows(0).Item("PO_Receipt_Id"))
                ' Val keeps only the leading number of the text, so a receipt number like 105A
                ' becomes 105 and one with no leading digits becomes 0.
                objPOReceipt.PO_Receipt_No = Val(HelpDT.Rows(0).Item("PO_Receipt_No"))
                objPOReceipt.PO_Receipt_Date = Trim(HelpDT.Rows(0).Item("PO_Receipt_Date"))
                ' ToString turns a DBNull in these columns into empty text before Trim. Fields
                ' read without it rely on the value not being null, and any exception is caught
                ' below.
                objPOReceipt.DC_No = Trim(HelpDT.Rows(0).Item("DC_NO").ToString)
                objPOReceipt.DC_Date = Trim(HelpDT.Rows(0).Item("DC_Date").ToString)
                objPOReceipt.Supplier_Id = Val(HelpDT.Rows(0).Item("SUPPLIER_ID"))
                ' Positions 6 and 7 in the SELECT list are Supplier_Code and Supplier_Name,
                ' counting from PO_Receipt_Id at 0. Inserting or removing a column before them
                ' would shift these reads.
                objPOReceipt.Supplier_Name = Trim(HelpDT.Rows(0).Item(7))
                objPOReceipt.Supplier_Code = Val(HelpDT.Rows(0).Item(6))
                objPOReceipt.Remarks = Trim(HelpDT.Rows(0).Item("REMARKS").ToString)

                objPOReceipt.Total_Amount = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT"))
                objPOReceipt.Net_Amount = Val(HelpDT.Rows(0).Item("Net_Amount"))
                objPOReceipt.Update_Bill_Amount = Val(HelpDT.Rows(0).Item("Update_Bill_Amount"))
                objPOReceipt.Update_Debit_Note_Amount = Val(HelpDT.Rows(0).Item("Update_Debit_Note_Amount"))

                objPOReceipt.PO_Id = Val(HelpDT.Rows(0).Item("PO_Id"))
                objPOReceipt.PO_No = Val(HelpDT.Rows(0).Item("PO_No"))
                objPOReceipt.Product_Details_Id = Val(HelpDT.Rows(0).Item("Product_Details_Id"))
                objPOReceipt.Product_Details_Description = Trim(HelpDT.Rows(0).Item("Product_Details_Description"))
            End If
        Catch ex As Exception
            ' Any failure while reading the row, such as a missing column or a bad cast, sets Ret
            ' to False and shows the full exception text. Fields already copied before the failure
            ' keep their values.
            objPOReceipt.Ret = False
            MsgBox(ex.ToString)
        End Try

        ELMEVEX_POReceiptReportItemHelp = objPOReceipt

    End Function

    ''' <summary>
    ''' Looks up a receipt header with its supplier, warehouse and currency. The detail, purchase
    ''' order and warehouse tables are left-joined, and DISTINCT folds the repeated header rows back
    ''' to one per receipt.
    ''' </summary>
    Function ELMEVEX_MatrialRetPOReceiptHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POReceiptType
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ' Ten columns fill slots 0 to 9. Only widths 0 to 6 are set below, so the currency columns
        ' keep the array's default width.
        ReDim StrColWidth(10)

        StrColName(0) = "PO_Receipt_Id"
        StrColName(1) = "PO_Receipt_No"
        StrColName(2) = "PO_Receipt_Date"
        StrColName(3) = "Supplier_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "WarehouseID"
        StrColName(6) = "WarehouseName"
        StrColName(7) = "CurrencyId"
        StrColName(8) = "Currency"
        StrColName(9) = "EXCHANGE_RATE"

        StrColCap(0) = "PO_Receipt_Id"
        StrColCap(1) = "GRN_NO"
        StrColCap(2) = "GRN_Date"
        StrColCap(3) = "Supplier_Id"
        StrColCap(4) = "Customer_Name"
        StrColCap(5) = "WarehouseID"
        StrColCap(6) = "WarehouseName"
        StrColCap(7) = "CurrencyId"
        StrColCap(8) = "Currency"
        StrColCap(9) = "EXCHANGE_RATE"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 250
        StrColWidth(5) = 0
        StrColWidth(6) = 0

        ' isnull gives receipts with no warehouse a Warehouse_Id of 0 and an empty name. The query
        ' returns Warehouse_Id and Warehouse_Name while the name array lists WarehouseID and
        ' WarehouseName, so the reader uses positions 5 and 6 for these.
        HelpQry = " Select Distinct PRH.PO_Receipt_Id,PRH.PO_Receipt_No as GRN_NO,convert(varchar(10),PO_Receipt_Date,103) as GRN_Date,PRH.Supplier_Id,Customer_Name,isnull(PRH.Warehouse_Id,0) as Warehouse_Id,isnull(CW.Warehouse_Name,'') as Warehouse_Name,PRH.CURRENCY_ID as CurrencyId,CM.Currency,PRH.EXCHANGE_RATE   From ELMEVEX_PURCHASE_RECEIPT_HEADER PRH Left outer join ELMEVEX_PURCHASE_RECEIPT_DETAIL as PRD on (PRD.PO_Receipt_Id=PRH.PO_Receipt_Id) left outer join ELMEVEX_PO_Detail as POD on (POD.PO_Detail_Id = PRD.PO_Detail_Id) " & _
                    " left outer join ELMEVEX_PO_HEADER as POH on (POH.PO_Id = POD.PO_Id) left outer join ELMEVEX_COMPANY_WAREHOUSE as CW on PRH.Warehouse_Id = CW.Warehouse_Id left outer join  CurrencyMaster as CM on PRH.CURRENCY_ID = CM.CurrencyId, ELMEVEX_Customer_MST as SM " & _
                    " Where PRH.Supplier_ID=SM.Customer_Id "

        ' No Order by follows StrCond here, so the row order is whatever the database returns.
        HelpQry = HelpQry & StrCond

        Dim hlp As New frmHelp
        ' The first argument differs between helpers (17, 1 and 2), and its meaning lies inside
        ' frmHelp.PopulateControls.
        If hlp.PopulateControls((1), " Matrial Receipt", 1, Trim(StrDefText)) = True Then
            hlp.ShowDialog()
        End If
        hlp.Dispose()

        Dim objPOReceipt As New ELMEVEX_POReceiptType
        Try
            If HelpDT.Rows.Count <> 0 Then
                objPOReceipt.Ret = True
                objPOReceipt.PO_Receipt_Id = Val(HelpDT.Rows(0).Item("PO_Receipt_Id"))
                ' PO_Receipt_No comes back aliased as GRN_NO, and the date as GRN_Date. Both are
                ' therefore read by position, 1 and 2, rather than by name.
                objPOReceipt.PO_Receipt_No = Val(HelpDT.Rows(0).Item(1))
                objPOReceipt.PO_Receipt_Date = Trim(HelpDT.Rows(0).Item(2))
                objPOReceipt.Supplier_Id = Val(HelpDT.Rows(0).Item("SUPPLIER_ID"))
                objPOReceipt.Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                objPOReceipt.WarehouseID = Val(HelpDT.Rows(0).Item(5))
                objPOReceipt.WarehouseName = Trim(HelpDT.Rows(0).Item(6).ToString)
                ' CurrencyId is the alias given to PRH.CURRENCY_ID in the query, so the name
                ' lookup matches it.
                objPOReceipt.CURRENCY_ID = Val(HelpDT.Rows(0).Item("CurrencyId"))
                objPOReceipt.Currency = Trim(HelpDT.Rows(0).Item("Currency"))
                objPOReceipt.EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))
            End If
        Catch ex As Exception
            objPOReceipt.Ret = False
            MsgBox(ex.ToString)
        End Try

        ELMEVEX_MatrialRetPOReceiptHelp = objPOReceipt

    End Function

    ''' <summary>
    ''' Looks up one receipt detail line with its category, product, unit and quantities, for a
    ''' material return grid. It uses the same fill, show and read sequence as the two helpers
    ''' above.
    ''' </summary>
    Function ELMEVEX_MatrialRetPORecGrdHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MatrialReturnGrid
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "Category_Id"
        StrColName(1) = "Category_Description"
        StrColName(2) = "Product_Details_Id"
        StrColName(3) = "Product_Details_Description"
        StrColName(4) = "UOM_Id"
        StrColName(5) = "UOM_Description"
        StrColName(6) = "Order_Quantity"
        StrColName(7) = "Received_Quantity"
        StrColName(8) = "Ret_Qty"
        StrColName(9) = "CheckBoxSerialNo"


        StrColCap(0) = "Category_Id"
        StrColCap(1) = "Category_Description"
        StrColCap(2) = "Product_Details_Id"
        StrColCap(3) = "Product_Details_Description"
        StrColCap(4) = "UOM_Id"
        StrColCap(5) = "UOM_Description"
        StrColCap(6) = "Order_Quantity"
        StrColCap(7) = "Received_Quantity"
        StrColCap(8) = "Ret_Qty"
        StrColCap(9) = "CheckBoxSerialNo"

        ' Only the product id (80) and the product description (200) are visible. Every other
        ' column is given width 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 80
        StrColWidth(3) = 200
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0

        ' Inner joins mean a detail line appears only when its header, supplier, branch, unit,
        ' product and category rows all match. The purchase order tables are left-joined, so lines
        ' without an order still show.
        HelpQry = "Select  PDM.Category_Id,Category_Description,PRD.Product_Details_Id,Product_Details_Description,PRD.UOM_Id,UOM_Description,PRD.Order_Quantity,PRD.Received_Quantity,Return_Qty,PDM.CheckBoxSerialNo from ELMEVEX_PURCHASE_RECEIPT_HEADER as PRH,ELMEVEX_Customer_MST as SM,ELMEVEX_PRODUCT_CATEGORY_MST as PCM,ELMEVEX_PRODUCT_DETAILS_MST as PDM,ELMEVEX_UOM_MST as UM,ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_PURCHASE_RECEIPT_DETAIL as PRD left outer join ELMEVEX_PO_Detail as POD on PRD.PO_Detail_Id = POD.PO_Detail_Id " & _
                    "left outer join ELMEVEX_PO_HEADER as POH on POH.PO_Id = POD.PO_Id Where PRH.Supplier_ID=SM.Customer_Id and PRH.Branch_Id=BRL.Branch_Id and PRH.PO_Receipt_Id = PRD.PO_Receipt_Id and PRD.UOM_Id =UM.UOM_Id and  PRD.Product_Details_Id =PDM.Product_Details_Id  and PCM.Category_Id =PDM.Category_Id"
        HelpQry = HelpQry & StrCond


        Dim hlp As New frmHelp
        If hlp.PopulateControls((2), " PO Receipt Help", 1, Trim(StrDefText)) = True Then
            hlp.ShowDialog()
        End If
        hlp.Dispose()

        Dim objPurchase As New ELMEVEX_MatrialReturnGrid
        Try
            If HelpDT.Rows.Count <> 0 Then
                objPurchase.Ret = True
                objPurchase.Category_Id = Val(HelpDT.Rows(0).Item("Category_Id"))
                objPurchase.Category_Description = Trim(HelpDT.Rows(0).Item("Category_Description"))
                objPurchase.Product_Details_Id = Val(HelpDT.Rows(0).Item("Product_Details_Id"))
                objPurchase.Product_Details_Description = Trim(HelpDT.Rows(0).Item("Product_Details_Description"))
                objPurchase.UOM_Id = Val(HelpDT.Rows(0).Item("UOM_Id"))
                objPurchase.UOM_Description = Trim(HelpDT.Rows(0).Item("UOM_Description"))
                objPurchase.Order_Quantity = Val(HelpDT.Rows(0).Item("Order_Quantity"))
                objPurchase.Received_Quantity = Val(HelpDT.Rows(0).Item("Received_Quantity"))
                ' The query returns Return_Qty while the name array expects Ret_Qty, so the value
                ' is read by position 8. Val turns a null or non-numeric value into 0.
                objPurchase.Ret_Qty = Val(HelpDT.Rows(0).Item(8))
                ' CheckBoxSerialNo goes through ToString, so a null becomes an empty string
                ' instead of raising an error.
                objPurchase.CheckBoxSerialNo = Trim(HelpDT.Rows(0).Item("CheckBoxSerialNo").ToString)
            End If
        Catch ex As Exception
            ' On any read error the grid result carries Ret False, and the exception text is shown
            ' to the user.
            objPurchase.Ret = False
            MsgBox(ex.ToString)
        End Try

        ELMEVEX_MatrialRetPORecGrdHelp = objPurchase

    End Function

End Class
End Namespace
