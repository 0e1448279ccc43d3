' Three help lookups, one for PO receipts and two for purchase orders with quantity still to
' receive, all follow the same path. Each fills the shared column name, caption and width arrays
' and the shared HelpQry string, opens a help form, then copies the rows of the shared HelpDT
' table into its own result type. Two of them use frmHelpmulti and return arrays with one element
' per row of HelpDT. ELMEVEX_ReceiptPO_Help uses frmHelp and reads only the first row. The order
' is fixed in each method: arrays and query first, then the form, then HelpDT once the form is
' disposed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lets the user pick PO receipts and returns them as parallel arrays, one element per row left
    ''' in HelpDT after the help form closes.
    ''' </summary>
    Public Function ELMEVEX_POReceiptHelp_NewMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POReceiptTypeMulti

        ' The three arrays are parallel, so index k gives the query column, its caption and its
        ' width, and all three are ReDimmed to the same upper bound in select-list order.
        ' Customer_Code and Customer_Name are captioned as supplier fields because the query joins
        ' Supplier_Id to the customer master.
        ReDim StrColName(14), StrColCap(14), StrColWidth(14)
        StrColName(0) = "PO_Receipt_Id" : StrColName(1) = "PO_Receipt_No" : StrColName(2) = "PO_Receipt_Date" : StrColName(3) = "DC_No" : StrColName(4) = "DC_Date" : StrColName(5) = "Supplier_Id" : StrColName(6) = "Customer_Code" : StrColName(7) = "Customer_Name" : StrColName(8) = "Remarks" : StrColName(9) = "Total_Amount" : StrColName(10) = "Net_Amount" : StrColName(11) = "Update_Bill_Amount" : StrColName(12) = "Update_Debit_Note_Amount" : StrColName(13) = "PurBill_Raised" : StrColName(14) = "EXCHANGE_RATE"
        StrColCap(0) = "PO Receipt Id" : StrColCap(1) = "PO Receipt No" : StrColCap(2) = "PO Receipt Date" : StrColCap(3) = "DC No" : StrColCap(4) = "DC Date" : StrColCap(5) = "Supplier Id" : StrColCap(6) = "Supplier Code" : StrColCap(7) = "Supplier Name" : StrColCap(8) = "Remarks" : StrColCap(9) = "Total Amount" : StrColCap(10) = "Net Amount" : StrColCap(11) = "Purchase Bill Amount" : StrColCap(12) = "Debit Note Amount" : StrColCap(13) = "PurBill_Raised" : StrColCap(14) = "EXCHANGE_RATE"
        StrColWidth(0) = 20 : StrColWidth(1) = 80 : StrColWidth(2) = 80 : StrColWidth(3) = 80 : StrColWidth(4) = 80 : StrColWidth(5) = 0 : StrColWidth(6) = 80 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 100 : StrColWidth(11) = 100 : StrColWidth(12) = 100 : StrColWidth(13) = 0 : StrColWidth(14) = 0
        ' StrCond is appended straight after the WHERE join condition, so it has to start with its
        ' own AND. For example, " and PRH.Supplier_Id = 5" yields "... Where
        ' PRH.Supplier_ID=SM.Customer_Id  and PRH.Supplier_Id = 5".
        HelpQry = " Select PO_Receipt_Id,PO_Receipt_No,PO_Receipt_Date,DC_No,DC_Date ,PRH.Supplier_Id,Customer_Code, Customer_Name, Remarks,Total_Amount,Net_Amount,Update_Bill_Amount," & "Update_Debit_Note_Amount,PurBill_Raised , prh.EXCHANGE_RATE from V_ReceiptNote as PRH,ELMEVEX_Customer_MST as SM  Where PRH.Supplier_ID=SM.Customer_Id "
        HelpQry = HelpQry & StrCond
        Dim ObjHelp As New frmHelpmulti
        ' The dialog is shown only when PopulateControls returns True. The form is disposed and
        ' HelpDT is read in either case.
        If ObjHelp.PopulateControls(1, " PO Receipt Help", 1, Trim(StrDefText)) = True Then
            ObjHelp.ShowDialog()
        End If
        ObjHelp.Dispose()

        Try
            ' With no rows, the result is returned without being filled, and Ret is not set to
            ' True here.
            If HelpDT.Rows.Count <> 0 Then
                With ELMEVEX_POReceiptHelp_NewMulti
                    Dim i As Integer
                    Dim n As Integer
                    ' n is the upper bound, so 3 rows give n = 2. Each ReDim then makes elements 0
                    ' to 2, and the loop visits every row once.
                    n = HelpDT.Rows.Count - 1
                    ReDim .PO_Receipt_Id(n), .PO_Receipt_No(n), .PO_Receipt_Date(n), .DC_No(n), .DC_Date(n), .Supplier_Id(n), .Supplier_Name(n), .Supplier_Code(n), .Remarks(n), .Total_Amount(n), .Net_Amount(n), .Update_Bill_Amount(n), .Update_Debit_Note_Amount(n), .PurBill_Raised(n), .EXCHANGE_RATE(n)
                    For i = 0 To n
                        ' Val parses the leading numeric part of the text, e.g. "125.50" gives
                        ' 125.5, and text with no leading digits gives 0. Trim keeps the field as
                        ' text. PO_Receipt_No and Supplier_Code go through Val, so they are stored
                        ' as numbers.
                        .PO_Receipt_Id(i) = Val(HelpDT.Rows(i).Item("PO_Receipt_Id"))
                        .PO_Receipt_No(i) = Val(HelpDT.Rows(i).Item("PO_Receipt_No"))
                        .PO_Receipt_Date(i) = Trim(HelpDT.Rows(i).Item("PO_Receipt_Date"))
                        .DC_No(i) = Trim(HelpDT.Rows(i).Item("DC_NO"))
                        .DC_Date(i) = Trim(HelpDT.Rows(i).Item("DC_Date"))
                        .Supplier_Id(i) = Val(HelpDT.Rows(i).Item("SUPPLIER_ID"))
                        ' Supplier_Name and Supplier_Code are filled from the customer master
                        ' columns, matching the join in the query.
                        .Supplier_Name(i) = Trim(HelpDT.Rows(i).Item("Customer_NAME"))
                        .Supplier_Code(i) = Val(HelpDT.Rows(i).Item("Customer_CODE"))
                        .Remarks(i) = Trim(HelpDT.Rows(i).Item("REMARKS"))
                        .Total_Amount(i) = Val(HelpDT.Rows(i).Item("TOTAL_AMOUNT"))
                        .Net_Amount(i) = Val(HelpDT.Rows(i).Item("Net_Amount"))
                        .Update_Bill_Amount(i) = Val(HelpDT.Rows(i).Item("Update_Bill_Amount"))
                        .Update_Debit_Note_Amount(i) = Val(HelpDT.Rows(i).Item("Update_Debit_Note_Amount"))
                        .PurBill_Raised(i) = Trim(HelpDT.Rows(i).Item("PurBill_Raised"))
                        .EXCHANGE_RATE(i) = Trim(HelpDT.Rows(i).Item("EXCHANGE_RATE"))
                    Next
                    ' Ret becomes True only after every row is copied. If any row throws, the
                    ' Catch shows the exception text and this line is skipped.
                    .Ret = True
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Single-selection lookup over purchase-order lines that still have quantity to receive. It
    ''' returns the values of the first row in HelpDT.
    ''' </summary>
    Public Function ELMEVEX_ReceiptPO_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ReceiptPOType
        ReDim StrColName(18), StrColCap(18), StrColWidth(18)
        StrColName(0) = "PO_ID" : StrColName(1) = "PO_NO" : StrColName(2) = "PO_DATE" : StrColName(3) = "SUPPLIER_ID" : StrColName(4) = "Supplier_Code" : StrColName(5) = "Supplier_Name" : StrColName(6) = "PO_DETAIL_ID" : StrColName(7) = "CATEGORY_ID" : StrColName(8) = "CATEGORY_DESCRIPTION" : StrColName(9) = "PRODUCT_DETAILS_ID" : StrColName(10) = "PRODUCT_DETAILS_DESCRIPTION" : StrColName(11) = "UOM_ID" : StrColName(12) = "UOM_DESCRIPTION" : StrColName(13) = "ORDER_QUANTITY" : StrColName(14) = "RATE" : StrColName(15) = "CST_Percentage" : StrColName(16) = "VAT_Percentage" : StrColName(17) = "Discount_Percentage" : StrColName(18) = "Update_Receipt_Quantity"
        StrColCap(0) = "PO Id" : StrColCap(1) = "PO No" : StrColCap(2) = "PO Date" : StrColCap(3) = "Supplier Id" : StrColCap(4) = "Supplier Code" : StrColCap(5) = "Supplier Name" : StrColCap(6) = "PO DETAIL ID" : StrColCap(7) = "Category Id" : StrColCap(8) = "Category Description" : StrColCap(9) = "Product Id" : StrColCap(10) = "Product Description" : StrColCap(11) = "UOM Id" : StrColCap(12) = "UOM Description" : StrColCap(13) = "Order Quantity" : StrColCap(14) = "Rate" : StrColCap(15) = "CST %" : StrColCap(16) = "VAT %" : StrColCap(17) = "Discount %" : StrColCap(18) = "Received Quantity"
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 80 : StrColWidth(3) = 0 : StrColWidth(4) = 80 : StrColWidth(5) = 150 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 150 : StrColWidth(9) = 0 : StrColWidth(10) = 150 : StrColWidth(11) = 0 : StrColWidth(12) = 150 : StrColWidth(13) = 80 : StrColWidth(14) = 80 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0
        ' Only lines where ordered minus received is above zero appear. Ordered 10 and received 7
        ' leaves 3, so the line is listed; ordered 10 and received 10 leaves 0, so it is not.
        HelpQry = " select PO_ID,PO_NO,PO_DATE,PHD.SUPPLIER_ID,Supplier_Code,Supplier_Name,PO_DETAIL_ID,CATEGORY_ID,CATEGORY_DESCRIPTION,PRODUCT_DETAILS_ID,PRODUCT_DETAILS_DESCRIPTION,UOM_ID,UOM_DESCRIPTION,ORDER_QUANTITY,RATE,CST_Percentage,VAT_Percentage,Discount_Percentage,Update_Receipt_Quantity FROM View_PO_Hdr_Dtl as PHD,ELMEVEX_SUPPLIER_MST as SM Where PHD.SUPPLIER_ID = SM.SUPPLIER_ID and (Order_Quantity-Update_Receipt_Quantity) > 0 "
        ' StrCond goes in before the ORDER BY added next, so it may add AND conditions but cannot
        ' carry an ORDER BY of its own.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by PO_ID Asc"
        Dim ObjHelp As New frmHelp
        ' Unlike the two multi lookups, this one uses frmHelp and passes a fifth argument of True
        ' to PopulateControls.
        If ObjHelp.PopulateControls(1, " PO Receipt Help", 1, Trim(StrDefText), True) = True Then
            ObjHelp.ShowDialog()
        End If
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                With ELMEVEX_ReceiptPO_Help
                    ' Ret is set before the fields; an exception in a later line sets it back
                    ' to False in the Catch.
                    .Ret = True
                    ' Only row 0 is read, so if HelpDT holds several rows the others are ignored.
                    .PO_ID = (Val(HelpDT.Rows(0).Item("PO_ID")))
                    .PO_NO = (Val(HelpDT.Rows(0).Item("PO_NO")))
                    .PO_DATE = Trim(HelpDT.Rows(0).Item("PO_DATE"))
                    .SUPPLIER_ID = Val(HelpDT.Rows(0).Item("SUPPLIER_ID"))
                    .PO_DETAIL_ID = Val(HelpDT.Rows(0).Item("PO_DETAIL_ID"))
                    ' CATEGORY_ID is kept as trimmed text, while the other ids are converted
                    ' through Val.
                    .CATEGORY_ID = Trim(HelpDT.Rows(0).Item("CATEGORY_ID"))
                    .PRODUCT_DETAILS_ID = Val(HelpDT.Rows(0).Item("PRODUCT_DETAILS_ID"))
                    .PRODUCT_DETAILS_DESCRIPTION = Trim(HelpDT.Rows(0).Item("PRODUCT_DETAILS_DESCRIPTION"))
                    .UOM_ID = Val(HelpDT.Rows(0).Item("UOM_ID"))
                    .ORDER_QUANTITY = Val(HelpDT.Rows(0).Item("ORDER_QUANTITY"))
                    .RATE = Val(HelpDT.Rows(0).Item("Rate"))
                    .CST_Percentage = Val(HelpDT.Rows(0).Item("CST_Percentage"))
                    .VAT_Percentage = Val(HelpDT.Rows(0).Item("VAT_Percentage"))
                    .Discount_Percentage = Val(HelpDT.Rows(0).Item("Discount_Percentage"))
                    .CATEGORY_DESCRIPTION = Trim(HelpDT.Rows(0).Item("CATEGORY_DESCRIPTION"))
                    .UOM_DESCRIPTION = Trim(HelpDT.Rows(0).Item("UOM_DESCRIPTION"))
                    .Update_Receipt_Quantity = Val(HelpDT.Rows(0).Item("Update_Receipt_Quantity"))

                End With
            End If
        Catch ex As Exception
            ELMEVEX_ReceiptPO_Help.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Multi-selection lookup over PO headers that have at least one line with quantity still to
    ''' receive. It returns the headers as parallel arrays.
    ''' </summary>
    Public Function ELMEVEX_ReceiptMultiPO_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ReceiptMultiPOType
        ReDim StrColName(11), StrColCap(11), StrColWidth(11)
        StrColName(0) = "PO_No" : StrColName(1) = "PO_DATE" : StrColName(2) = "PO_ID" : StrColName(3) = "SUPPLIER_ID" : StrColName(4) = "Customer_Code" : StrColName(5) = "Customer_Name" : StrColName(6) = "Net_Amount" : StrColName(7) = "POType" : StrColName(8) = "ExciseAmt" : StrColName(9) = "RoundOff" : StrColName(10) = "RoundOffAmt"
        StrColCap(0) = "PO_No" : StrColCap(1) = "PO Date" : StrColCap(2) = "PO ID" : StrColCap(3) = "Supplier Id" : StrColCap(4) = "Customer Code" : StrColCap(5) = "Customer Name" : StrColCap(6) = "Net Amount" : StrColCap(7) = "POType" : StrColCap(8) = "ExciseAmt" : StrColCap(9) = "RoundOff" : StrColCap(10) = "RoundOffAmt"
        StrColWidth(0) = 80 : StrColWidth(1) = 80 : StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 80 : StrColWidth(5) = 150 : StrColWidth(6) = 80 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0

        ' DISTINCT over header-only columns collapses the detail join to one row per PO, so a PO
        ' with three pending lines appears once. Style 103 turns PO_DATE into dd/mm/yyyy text,
        ' which means the date reaches HelpDT as a string.
        HelpQry = " select Distinct PO_No,convert(varchar(10),PH.PO_DATE,103) as PO_Date,PH.PO_ID,PH.SUPPLIER_ID,SM.Customer_Code,SM.Customer_Name,Net_Amount,POType,ExciseAmt,RoundOff,RoundOffAmt  FROM ELMEVEX_Customer_Mst as SM,ELMEVEX_PO_DETAIL as PD, ELMEVEX_PO_HEADER as PH Where PH.SUPPLIER_ID = SM.Customer_Id and PH.PO_Id = PD.PO_Id and (PD.Order_Quantity - PD.Update_Receipt_Quantity) > 0 "
        HelpQry = HelpQry & StrCond
        ' Newest PO_ID comes first, the opposite of ELMEVEX_ReceiptPO_Help. StrCond is again
        ' placed before this ORDER BY.
        HelpQry = HelpQry & " Order by PH.PO_ID Desc"
        Dim ObjHelp As New frmHelpmulti
        ' The first PopulateControls argument is 0 here, where the other two lookups pass 1.
        If ObjHelp.PopulateControls(0, "PO Help", 1, Trim(StrDefText)) = True Then
            ObjHelp.ShowDialog()
        End If
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                With ELMEVEX_ReceiptMultiPO_Help
                    Dim i As Integer
                    Dim n As Integer
                    n = HelpDT.Rows.Count - 1
                    ReDim .PO_ID(n), .PO_NO(n), .PO_DATE(n), .SUPPLIER_ID(n), .Supplier_Code(n), .Supplier_Name(n), .Net_Amount(n), .Potype(n), .ExciseAmt(n), .Roundoff(n), .RoundAmt(n)

                    For i = 0 To n
                        ' These fields are assigned without Val or Trim and rely on the implicit
                        ' conversions that Option Strict Off permits, so each database value is
                        ' converted to the type of the receiving array.
                        .PO_ID(i) = (HelpDT.Rows(i).Item("PO_ID"))
                        .PO_NO(i) = (HelpDT.Rows(i).Item("PO_NO"))
                        .PO_DATE(i) = (HelpDT.Rows(i).Item("PO_Date"))
                        .SUPPLIER_ID(i) = HelpDT.Rows(i).Item("SUPPLIER_ID")
                        .Supplier_Code(i) = HelpDT.Rows(i).Item("Customer_Code")
                        .Supplier_Name(i) = HelpDT.Rows(i).Item("Customer_Name")
                        .Net_Amount(i) = HelpDT.Rows(i).Item("Net_Amount")
                        .Potype(i) = HelpDT.Rows(i).Item("PoType")
                        .ExciseAmt(i) = HelpDT.Rows(i).Item("ExciseAmt")
                        .Roundoff(i) = HelpDT.Rows(i).Item("RoundOff")
                        .RoundAmt(i) = HelpDT.Rows(i).Item("RoundOffAmt")

                    Next
                    ' As in the receipt lookup, Ret is set only after every row is copied. An
                    ' exception skips this line and only shows the message.
                    .Ret = True
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
