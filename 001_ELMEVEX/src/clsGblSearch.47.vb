' Lets the user pick one or more purchase receipt headers from a multi-select help dialog and
' returns the chosen rows as parallel arrays in one structure. The function sets the shared fields
' StrColName, StrColCap, StrColWidth and HelpQry before it opens frmHelpmulti, and it reads HelpDT
' only after the dialog closes, so that order of steps must be kept. Each selected row in HelpDT
' becomes one index across every array of the returned ELMEVEX_POReceiptMultiType.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls.Expressions
Imports TBSDAL
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms

Namespace ELMEVEX
Partial Public Class clsGblSearch
#Region "Functions"

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog. strCond is appended directly after the fixed
    ''' WHERE conditions, so it must begin with a connective such as " and ...". Ret is set to True
    ''' only when at least one row was selected and all rows were copied.
    ''' </summary>
    Public Function ELMEVEX_POReceiptMultiIR_Help(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As ELMEVEX_POReceiptMultiType


        ' New Object(33) gives indexes 0 to 33. Indexes 0 to 32 are assigned below in the same
        ' order as the query's select list, so the name, caption and width at one index describe
        ' the same column.
        StrColName = New Object(33) {}
        StrColCap = New Object(33) {}
        StrColWidth = New Object(33) {}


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

        ' Customer_Code and Customer_Name are captioned as supplier fields because the query joins
        ' the receipt's Supplier_ID to Customer_Id in the customer master.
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

        ' Only indexes 0 to 4, 6, 7 and 10 to 12 get a nonzero width. Every other column is still
        ' selected and is still copied into the result.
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
        StrColWidth(27) = 0
        StrColWidth(28) = 0

        StrColWidth(29) = 0
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0

        Dim i As Integer
        ' Style 103 formats the date as dd/mm/yyyy text in a varchar(10), so both dates reach
        ' HelpDT as strings and are later copied with Trim, not Val.
        HelpQry = " Select distinct prh.PO_Receipt_Id,PO_Receipt_No,convert(varchar(10),PO_Receipt_Date,103) as PO_Receipt_Date,"
        HelpQry = HelpQry & "DC_No,convert(varchar(10),DC_Date,103) as DC_Date ,PRH.Supplier_Id,Customer_Code,"
        HelpQry = HelpQry & " Customer_Name,Remarks,Total_Amount,Net_Amount,Update_Bill_Amount,Update_Debit_Note_Amount,PurBill_Raised,BRL.Branch_Id,"
        HelpQry = HelpQry & "BRL.Branch_Name,LandingCost,CU.Currency,PRH.GRNType,PRH.CURRENCY_ID,PRH.Total_Amount_AED,Discount_Amount_AED,VAT_Amount_AED,Net_Amount_AED,CU.EXCHANGE_RATE,"
        ' ISNULL is needed because the warehouse join is an outer join. A receipt with no
        ' warehouse row gets Warehouse_Id 0 and an empty Warehouse_Name instead of NULL.
        HelpQry = HelpQry & "isnull(PRH.Warehouse_Id,0) Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name,POType,ExciseAmt,RoundOff,RoundOffAmt,sm.Registertype,Round_off_status "
        HelpQry = HelpQry & " from ELMEVEX_PURCHASE_RECEIPT_HEADER as PRH "
        HelpQry = HelpQry & "left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on PRH.Warehouse_Id=WR.Warehouse_Id "
        ' The outer join to the detail table can return one row per detail line. DISTINCT folds
        ' these back into one row per header, because no detail column is selected. The
        ' comma-listed tables act as inner joins through the WHERE clause.
        HelpQry = HelpQry & "left outer join ELMEVEX_PURCHASE_RECEIPT_detail as prd on prd.PO_Receipt_Id=prh.PO_Receipt_Id ,ELMEVEX_Customer_MST as SM,ELMEVEX_COMPANY_BRANCH as BRL,CurrencyMaster As CU"
        ' A receipt whose supplier, branch or currency has no match in its master table is dropped
        ' from the list.
        HelpQry = HelpQry & " Where PRH.Supplier_ID=SM.Customer_Id and PRH.Branch_Id=BRL.Branch_Id and PRH.CURRENCY_ID =CU.CurrencyId "

        HelpQry = HelpQry & strCond
        Dim ELMEVEX_POReceiptMultiIR_det As New ELMEVEX_POReceiptMultiType


        Dim hlp As New frmHelpmulti
        ' The dialog is shown modally only when PopulateControls returns True. It is disposed in
        ' both cases.
        If (hlp.PopulateControls(1, "Item Receipt Help", 1, Trim(StrDefText)) = True) Then
            hlp.ShowDialog()
        End If
        hlp.Dispose()

        Try
            ' If no rows are selected, the ReDim and copy steps are skipped and Ret is not set to
            ' True. Callers should check Ret before reading the arrays.
            If HelpDT.Rows.Count <> 0 Then
                With ELMEVEX_POReceiptMultiIR_det
                    ' count is the upper bound, not the row count. For example, three selected
                    ' rows give count = 2, and ReDim x(2) creates slots 0, 1 and 2.
                    Dim count As Integer = HelpDT.Rows.Count - 1

                    ReDim .PO_Receipt_Id(count)
                    ReDim .PO_Receipt_No(count)
                    ReDim .PO_Receipt_Date(count)
                    ReDim .DC_No(count)
                    ReDim .DC_Date(count)
                    ReDim .Supplier_Id(count)
                    ReDim .Supplier_Name(count)
                    ReDim .Supplier_Code(count)
                    ReDim .Remarks(count)
                    ReDim .Total_Amount(count)

                    ReDim .Net_Amount(count)
                    ReDim .Update_Bill_Amount(count)
                    ReDim .Update_Debit_Note_Amount(count)
                    ReDim .PurBill_Raised(count)
                    ReDim .Branch_Id(count)
                    ReDim .Branch_Name(count)
                    ReDim .LandingCost(count)
                    ReDim .Currency(count)
                    ReDim .GRNType(count)
                    ReDim .CURRENCY_ID(count)
                    ReDim .Total_Amount_AED(count)
                    ReDim .Discount_Amount_AED(count)
                    ReDim .VAT_Amount_AED(count)
                    ReDim .Net_Amount_AED(count)
                    ReDim .EXCHANGE_RATE(count)
                    ReDim .WarehouseID(count)
                    ReDim .WarehouseName(count)
                    ReDim .POType(count)
                    ReDim .ExciseAmt(count)
                    ReDim .Roundoff(count)
                    ReDim .RoundAmt(count)
                    ReDim .Registertype(count)
                    ReDim .Roundoffstatus(count)

                    For i = 0 To count
                        ' Val returns a Double built from the leading numeric characters, so "12A"
                        ' becomes 12 and "ABC" becomes 0. The same applies to PO_Receipt_No and
                        ' Supplier_Code below, which are text-like values read through Val.
                        .PO_Receipt_Id(i) = Val(HelpDT.Rows(i).Item("PO_Receipt_Id"))
                        .PO_Receipt_No(i) = Val(HelpDT.Rows(i).Item("PO_Receipt_No"))
                        .PO_Receipt_Date(i) = Trim(HelpDT.Rows(i).Item("PO_Receipt_Date"))
                        ' Concatenating with an empty string turns a DBNull into "" before Trim.
                        ' Only DC_No, DC_Date and Remarks get this treatment.
                        .DC_No(i) = Trim(HelpDT.Rows(i).Item("DC_NO") & "")
                        .DC_Date(i) = Trim(HelpDT.Rows(i).Item("DC_Date") & "")
                        .Supplier_Id(i) = Val(HelpDT.Rows(i).Item("SUPPLIER_ID"))
                        ' DataRow lookup by name ignores case, so "Customer_NAME" finds the
                        ' Customer_Name column selected above.
                        .Supplier_Name(i) = Trim(HelpDT.Rows(i).Item("Customer_NAME"))
                        .Supplier_Code(i) = Val(HelpDT.Rows(i).Item("Customer_CODE"))
                        .Remarks(i) = Trim(HelpDT.Rows(i).Item("REMARKS") & "")
                        .Total_Amount(i) = Val(HelpDT.Rows(i).Item("TOTAL_AMOUNT"))
                        .Net_Amount(i) = Val(HelpDT.Rows(i).Item("Net_Amount"))
                        .Update_Bill_Amount(i) = Val(HelpDT.Rows(i).Item("Update_Bill_Amount"))
                        .Update_Debit_Note_Amount(i) = Val(HelpDT.Rows(i).Item("Update_Debit_Note_Amount"))
                        .PurBill_Raised(i) = Trim(HelpDT.Rows(i).Item("PurBill_Raised"))
                        .Branch_Id(i) = Val(HelpDT.Rows(i).Item("Branch_Id"))
                        .Branch_Name(i) = Trim(HelpDT.Rows(i).Item("Branch_Name"))
                        .LandingCost(i) = Val(HelpDT.Rows(i).Item("LandingCost"))
                        .Currency(i) = Trim(HelpDT.Rows(i).Item("Currency"))
                        .GRNType(i) = Trim(HelpDT.Rows(i).Item("GRNType"))

                        .CURRENCY_ID(i) = Val(HelpDT.Rows(i).Item("CURRENCY_ID"))
                        .Total_Amount_AED(i) = Val(HelpDT.Rows(i).Item("Total_Amount_AED"))
                        .Discount_Amount_AED(i) = Val(HelpDT.Rows(i).Item("Discount_Amount_AED"))
                        .VAT_Amount_AED(i) = Val(HelpDT.Rows(i).Item("VAT_Amount_AED"))
                        .Net_Amount_AED(i) = Val(HelpDT.Rows(i).Item("Net_Amount_AED"))
                        .EXCHANGE_RATE(i) = Val(HelpDT.Rows(i).Item("EXCHANGE_RATE"))
                        .WarehouseID(i) = Val(HelpDT.Rows(i).Item("Warehouse_Id"))
                        .WarehouseName(i) = Trim(HelpDT.Rows(i).Item("Warehouse_Name"))

                        .POType(i) = Trim(HelpDT.Rows(i).Item("POType"))
                        ' ExciseAmt is copied as trimmed text, while RoundOffAmt below goes
                        ' through Val. With Option Strict Off, any conversion to the field's type
                        ' happens implicitly.
                        .ExciseAmt(i) = Trim(HelpDT.Rows(i).Item("ExciseAmt"))

                        .Roundoff(i) = Trim(HelpDT.Rows(i).Item("RoundOff"))
                        .RoundAmt(i) = Val(HelpDT.Rows(i).Item("RoundOffAmt"))
                        .Registertype(i) = Trim(HelpDT.Rows(i).Item("Registertype"))
                        .Roundoffstatus(i) = Trim(HelpDT.Rows(i).Item("Round_off_status"))
                    Next

                    ' Ret is set only after the loop finishes. An exception partway through skips
                    ' this line, so the structure is returned with some rows filled and Ret not
                    ' True.
                    .Ret = True
                End With
            End If
        Catch Ex As Exception
            ' The full exception text is shown to the user, and execution then continues to the
            ' return below instead of rethrowing.
            MsgBox(Ex.ToString)
        End Try
        ' This is the same structure created before the dialog opened, returned whether or not
        ' anything was selected or copied.
        Return ELMEVEX_POReceiptMultiIR_det

    End Function

#End Region

End Class
End Namespace
