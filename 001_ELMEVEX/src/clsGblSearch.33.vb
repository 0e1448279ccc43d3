' Each method here opens a lookup dialog over one kind of business record: delivery challans,
' customer opening-balance details, sales bills or branch opening balances. It then copies what
' the dialog leaves behind into a typed result structure. All four share the class-level fields
' StrColName, StrColCap, StrColWidth, HelpQry and HelpDT. A method first sets the column arrays
' and query, then builds and shows the help form, disposes it, and only then reads HelpDT. The
' three multi-row methods fill parallel arrays, one slot per row, while the branch lookup reads
' only the first row. Ret is set to True only after rows are found and copied.
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Returns challan header data as parallel arrays, so index i of every array describes the same
    ''' row of HelpDT. When HelpDT is empty, nothing is copied and Ret is not set.
    ''' </summary>
    Public Function ELMEVEX_SalesBillMultipleDeliveryChellanHelp(Optional StrDeftext As String = "", Optional StrCond As String = "") As ELMEVEX_SalesBillMultiDeliveryChellanType
        ' New Object(16) gives 17 slots with an upper bound of 16. The assignments below fill
        ' indices 0 to 15.
        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}
        ' Names, captions and widths are matched by index, so entry n of each array describes the
        ' same query column. Adding or removing a column means changing all three arrays and
        ' HelpQry together.
        StrColName(0) = "Prefix"
        StrColName(1) = "Delivery_Chellan_No"
        StrColName(2) = "Delivery_Chellan_Date"
        StrColName(3) = "Delivery_Chellan_Id"
        StrColName(4) = "Customer_Id"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "Customer_Name"
        StrColName(7) = "Remarks"
        StrColName(8) = "Branch_Id"
        StrColName(9) = "Branch_Name"
        StrColName(10) = "Branch_Code"
        StrColName(11) = "Type"
        StrColName(12) = "RoundOff"
        StrColName(13) = "RoundOffAmt"
        StrColName(14) = "IgstApplicable"
        StrColName(15) = "Total_Amount"

        StrColCap(0) = "Prefix No"
        StrColCap(1) = "DC No"
        StrColCap(2) = "DC Date"
        StrColCap(3) = "Delivery_Chellan_Id"
        StrColCap(4) = "Customer Id"
        StrColCap(5) = "Customer Code"
        StrColCap(6) = "Customer Name"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "Branch Id"
        StrColCap(9) = "Branch Name"
        StrColCap(10) = "Branch Code"
        StrColCap(11) = "Type"
        StrColCap(12) = "RoundOff"
        StrColCap(13) = "RoundOffAmt"
        StrColCap(14) = "IgstApplicable"
        StrColCap(15) = "Total_Amount"

        ' Id, code and flag columns get width 0. Number, date, customer name, branch name and
        ' total get positive widths, for example 200 for Customer_Name.
        StrColWidth(0) = 50
        StrColWidth(1) = 60
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 200
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 195
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(15) = 80

        ' Joining the detail table gives one row per challan line, but only header and master
        ' columns are selected, so Distinct folds them back to one row per challan.
        ' Delivery_Chellan_No is selected twice, once under the alias Prefix. Style 103 turns the
        ' date into dd/mm/yyyy text. The isnull calls on the left-joined branch give 0 or '' for
        ' challans with no branch.
        HelpQry = "select Distinct Delivery_Chellan_No as Prefix,Delivery_Chellan_No ,convert(varchar(10),Delivery_Chellan_Date,103) as Delivery_Chellan_Date ,DCH.Delivery_Chellan_Id, DCH.Customer_Id,CM.Customer_Code,CM.Customer_Name,Remarks,isnull(BM.Branch_Id,0) as Branch_Id,isnull(Branch_Name,'') as Branch_Name,isnull(Branch_Code,'') as Branch_Code,DCH.Type,RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,IGSTApplicable,Total_Amount from ELMEVEX_CUSTOMER_MST as CM ,ELMEVEX_Delivery_Chellan_Detail as DCD,ELMEVEX_Delivery_Chellan_Header as DCH left outer join  Elmevex_branch_Mst  as BM on ( DCH.Branch_Id = BM.Branch_Id)where  DCH.Customer_Id=CM.Customer_Id and DCH.Delivery_Chellan_Id = DCD.Delivery_Chellan_Id "
        ' StrCond is pasted into the SQL verbatim after the last join condition. It must be empty
        ' or start with a keyword such as " and ", and it must not contain its own Order by.
        HelpQry = HelpQry & StrCond
        ' The newest challan id comes first because the sort is appended after the caller's
        ' condition.
        HelpQry = HelpQry & " Order by DCH.Delivery_Chellan_Id desc"
        ' PopulateControls decides whether the dialog is shown at all. When it returns False, the
        ' form is still disposed, and HelpDT is read as it stands.
        Dim Frmobj As New frmHelpmulti
        If Frmobj.PopulateControls(1, "DN Help", 1, Trim(StrDeftext)) = True Then
            Frmobj.ShowDialog()
        End If
        Frmobj.Dispose()
        Try
            ' On zero rows the arrays stay unallocated. Callers should check Ret before indexing.
            If HelpDT.Rows.Count <> 0 Then
                ' Each ReDim uses the row count minus one as its upper bound. For example, 3 rows
                ' give indices 0 to 2.
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Delivery_Chellan_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Delivery_Chellan_No(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Delivery_Chellan_Date(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Customer_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Customer_Code(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Customer_Name(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Branch_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Branch_Name(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Branch_Code(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Type(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Prefix(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.RoundOff(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.RoundOffAmt(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.IgstApplicable(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Total_Amount(HelpDT.Rows.Count - 1)
                For i As Integer = 0 To HelpDT.Rows.Count - 1
                    ' Columns are read by their query aliases, so renaming an alias in HelpQry
                    ' breaks the matching Item lookup here.
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Delivery_Chellan_Id(i) = HelpDT.Rows(i).Item("Delivery_Chellan_Id")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Delivery_Chellan_No(i) = HelpDT.Rows(i).Item("Delivery_Chellan_No")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Delivery_Chellan_Date(i) = HelpDT.Rows(i).Item("Delivery_Chellan_Date")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Customer_Id(i) = HelpDT.Rows(i).Item("Customer_Id")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Customer_Code(i) = HelpDT.Rows(i).Item("Customer_Code")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Customer_Name(i) = HelpDT.Rows(i).Item("Customer_Name")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Remarks = HelpDT.Rows(i).Item("Remarks")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Branch_Id(i) = HelpDT.Rows(i).Item("Branch_Id")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Branch_Name(i) = HelpDT.Rows(i).Item("Branch_Name")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Branch_Code(i) = HelpDT.Rows(i).Item("Branch_Code")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Type(i) = HelpDT.Rows(i).Item("Type")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Prefix(i) = HelpDT.Rows(i).Item("Prefix")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.RoundOff(i) = HelpDT.Rows(i).Item("RoundOff")
                    ' Val turns the field into a Double. The query already maps a NULL RoundOffAmt
                    ' to 0.
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.RoundOffAmt(i) = Val(HelpDT.Rows(i).Item("RoundOffAmt"))
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.IgstApplicable(i) = HelpDT.Rows(i).Item("IGSTApplicable")
                    ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Total_Amount(i) = HelpDT.Rows(i).Item("Total_Amount")
                Next
                ELMEVEX_SalesBillMultipleDeliveryChellanHelp.Ret = True
            End If
        Catch ex As Exception
            ' An exception while copying is shown in a message box and not rethrown. The caller
            ' then gets whatever was filled before the failure, with Ret not set.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists customer opening-balance bill lines. Orderby_Decending only chooses the sort direction
    ''' on OpenDtlId, and its default of True puts the newest entry first.
    ''' </summary>
    Public Function ELMEVEX_OpenBalanceDetMultipleHelp(Optional StrDeftext As String = "", Optional StrCond As String = "", Optional Orderby_Decending As Boolean = True) As ELMEVEX_OpeningBalDetailMultiHelp
        ' The arrays get 11 slots with an upper bound of 10. Only indices 0 to 6 are used,
        ' matching the seven columns shown.
        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}
        StrColName(0) = "Billno"
        StrColName(1) = "BillDate"
        StrColName(2) = "Amount"
        StrColName(3) = "Type"
        StrColName(4) = "OpenDtlId"
        StrColName(5) = "UpdateReceivedAmt"
        StrColName(6) = "UpdatePaidAmt"
        StrColCap(0) = "Billno"
        StrColCap(1) = "BillDate"
        StrColCap(2) = "Amount"
        StrColCap(3) = "Type"
        StrColCap(4) = "OpenDtlId"
        StrColCap(5) = "Received Amount"
        StrColCap(6) = "UpdatePaidAmt"
        StrColWidth(0) = 150
        StrColWidth(1) = 150
        StrColWidth(2) = 150
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        ' "where 1=1" lets StrCond begin with " and " even though the query has no other filter.
        ' The customer master is left-joined, so detail rows without a matching customer still
        ' appear. The isnull calls give 0 or '' instead of NULL. Company_Id is selected but never
        ' copied into the result.
        HelpQry = "select  Billno , convert(varchar(10),BillDate,103) as BillDate , isnull(Amount,0) as Amount ,  isnull(cd.type,'') as [Type],OpenDtlId ,isnull(UpdateReceivedAmt,0) as  UpdateReceivedAmt,  isnull(UpdatePaidAmt,0) as UpdatePaidAmt,Company_Id  from ELMEVEX_Customer_Open_Dtl as cd left outer join ELMEVEX_CUSTOMER_MST as cm on (cm.Customer_Id= cd.CustomerId)  where 1=1  "
        HelpQry = HelpQry & StrCond
        ' The Order by is added after StrCond, so the condition text must not carry its own sort.
        If Orderby_Decending = True Then
            HelpQry = HelpQry & " Order by OpenDtlId Desc"
        Else
            HelpQry = HelpQry & " Order by OpenDtlId Asc"
        End If

        Dim Frmobj As New frmHelpmulti
        If Frmobj.PopulateControls(0, "Opening Balance Help", 2, Trim(StrDeftext)) = True Then
            Frmobj.ShowDialog()
        End If
        Frmobj.Dispose()
        Try
            ' If no row was chosen, the arrays are left unallocated and Ret is not set.
            If HelpDT.Rows.Count <> 0 Then
                ReDim ELMEVEX_OpenBalanceDetMultipleHelp.BillNo(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_OpenBalanceDetMultipleHelp.BillDate(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_OpenBalanceDetMultipleHelp.Amount(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_OpenBalanceDetMultipleHelp.Type(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_OpenBalanceDetMultipleHelp.OpenDtlId(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_OpenBalanceDetMultipleHelp.UpdateReceivedAmt(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_OpenBalanceDetMultipleHelp.UpdatePaidAmt(HelpDT.Rows.Count - 1)
                For i As Integer = 0 To HelpDT.Rows.Count - 1
                    ' The query column is "Billno". DataRow lookup by name matches it regardless
                    ' of case when no exact match exists.
                    ELMEVEX_OpenBalanceDetMultipleHelp.BillNo(i) = HelpDT.Rows(i).Item("BillNo")
                    ELMEVEX_OpenBalanceDetMultipleHelp.BillDate(i) = HelpDT.Rows(i).Item("BillDate")
                    ELMEVEX_OpenBalanceDetMultipleHelp.Amount(i) = HelpDT.Rows(i).Item("Amount")
                    ELMEVEX_OpenBalanceDetMultipleHelp.Type(i) = HelpDT.Rows(i).Item("Type")
                    ELMEVEX_OpenBalanceDetMultipleHelp.OpenDtlId(i) = HelpDT.Rows(i).Item("OpenDtlId")
                    ELMEVEX_OpenBalanceDetMultipleHelp.UpdateReceivedAmt(i) = HelpDT.Rows(i).Item("UpdateReceivedAmt")
                    ELMEVEX_OpenBalanceDetMultipleHelp.UpdatePaidAmt(i) = HelpDT.Rows(i).Item("UpdatePaidAmt")
                Next
                ELMEVEX_OpenBalanceDetMultipleHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns sales bills with their paid, credit-note and outstanding amounts as parallel arrays,
    ''' one slot per row of HelpDT. Orderby_Decending picks the sort direction on Sales_Bill_Id.
    ''' </summary>
    Public Function ELMEVEX_PaymentReceiptSalesBillMultipleHelp(Optional StrDeftext As String = "", Optional StrCond As String = "", Optional Orderby_Decending As Boolean = True) As ELMEVEX_PaymentReceiptSalesBillMultipleType
        StrColName = New Object(19) {}
        StrColCap = New Object(19) {}
        StrColWidth = New Object(19) {}

        StrColName(0) = "Sales_Bill_No"
        StrColName(1) = "Sales_Bill_Id"
        StrColName(2) = "Prefix"
        ' This entry is a SQL expression with an alias rather than a bare column name. That is why
        ' the date is read back by position further down.
        StrColName(3) = "Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date"
        StrColName(4) = "Customer_Id"
        StrColName(5) = "Customer_Name"
        StrColName(6) = "Branch_Id"
        StrColName(7) = "Department"
        StrColName(8) = "Order_Reference_No"
        StrColName(9) = "Order_Reference_Date"
        StrColName(10) = "Total_Amount"
        StrColName(11) = "Discount_Amount"
        StrColName(12) = "VAT_Amount"
        StrColName(13) = "CST_Amount"
        StrColName(14) = "Net_Amount"
        StrColName(15) = "Update_Received_Amount"
        StrColName(16) = "Update_Credit_Note_Amount"
        StrColName(17) = "Remarks"
        StrColName(18) = "Type"
        StrColName(19) = "Balance"

        StrColCap(0) = "Bill No"
        StrColCap(1) = "Bill Id"
        StrColCap(2) = "Prefix No"
        StrColCap(3) = "Bill Date"
        StrColCap(4) = "Customer Id"
        StrColCap(5) = "Customer Name"
        StrColCap(6) = "Branch Id"
        StrColCap(7) = "Department"
        StrColCap(8) = "O.RefNo"
        StrColCap(9) = "Order Reference Date"
        StrColCap(10) = "Total Amount"
        StrColCap(11) = "Discount Amount"
        StrColCap(12) = "VAT Amount"
        StrColCap(13) = "CST Amount"
        StrColCap(14) = "Net Amount"
        StrColCap(15) = "Received Amount"
        StrColCap(16) = "Cr.Note Amount"
        StrColCap(17) = "Remarks"
        StrColCap(18) = "Type"
        StrColCap(19) = "Balance Amount"

        StrColWidth(0) = 80
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 100
        ' Balance is worked out in SQL as Net_Amount minus the sum of received and credit-note
        ' amounts. None of the three is wrapped in isnull, so a NULL in any of them makes Balance
        ' NULL. The query has no join to a branch table, so Branch_Id comes from one of the two
        ' tables listed.
        HelpQry = " select Sales_Bill_No,Sales_Bill_Id,SBH.Prefix,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,SBH.Customer_Id,Customer_Name,Branch_Id,Department,Order_Reference_No, Order_Reference_Date,Total_Amount,Discount_Amount,VAT_Amount,CST_Amount,Net_Amount,Update_Received_Amount,Update_Credit_Note_Amount,Remarks,SBH.Type ,(Net_Amount - (Update_Received_Amount+Update_Credit_Note_Amount)) as Balance From elmevex_sales_Bill_Header as SBH,ELMEVEX_Customer_Mst as CM where SBH.Customer_Id=CM.Customer_Id "

        ' StrCond follows the customer join condition and needs a leading " and ".
        HelpQry = HelpQry & StrCond
        If Orderby_Decending = True Then
            HelpQry = HelpQry & " Order by Sales_Bill_Id Desc"
        Else
            HelpQry = HelpQry & " Order by Sales_Bill_Id Asc"
        End If
        Dim Frmobj As New frmHelpmulti
        ' The caption passed here begins with a space. The third argument is 1, as in the challan
        ' help and unlike the opening-balance help, which passes 2.
        If Frmobj.PopulateControls(0, " Sales Bill Help", 1, Trim(StrDeftext)) = True Then
            Frmobj.ShowDialog()
        End If
        Frmobj.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Sales_Bill_No(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Sales_Bill_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Prefix(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Sales_Bill_Date(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Customer_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Customer_Name(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Branch_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Department(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Order_Reference_No(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Order_Reference_Date(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Total_Amount(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Discount_Amount(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.VAT_Amount(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.CST_Amount(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Net_Amount(HelpDT.Rows.Count - 1)
                ' Amount_Paid and Credit_Note_Amount hold the Update_Received_Amount and
                ' Update_Credit_Note_Amount columns under different names.
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Amount_Paid(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Credit_Note_Amount(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Balance_Amount(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Remarks(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Type(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Balance(HelpDT.Rows.Count - 1)

                For i As Integer = 0 To HelpDT.Rows.Count - 1
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Sales_Bill_No(i) = HelpDT.Rows(i).Item("Sales_Bill_No")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Sales_Bill_Id(i) = HelpDT.Rows(i).Item("Sales_Bill_Id")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Prefix(i) = HelpDT.Rows(i).Item("Prefix")
                    ' Item(3) reads the fourth query column, which is the converted
                    ' Sales_Bill_Date. Moving columns in HelpQry would change what this ordinal
                    ' returns.
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Sales_Bill_Date(i) = HelpDT.Rows(i).Item(3)
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Customer_Id(i) = HelpDT.Rows(i).Item("Customer_Id")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Customer_Name(i) = HelpDT.Rows(i).Item("Customer_Name")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Branch_Id(i) = HelpDT.Rows(i).Item("Branch_Id")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Department(i) = HelpDT.Rows(i).Item("Department")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Order_Reference_No(i) = HelpDT.Rows(i).Item("Order_Reference_No")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Order_Reference_Date(i) = HelpDT.Rows(i).Item("Order_Reference_Date")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Total_Amount(i) = HelpDT.Rows(i).Item("Total_Amount")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Discount_Amount(i) = HelpDT.Rows(i).Item("Discount_Amount")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.VAT_Amount(i) = HelpDT.Rows(i).Item("VAT_Amount")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.CST_Amount(i) = HelpDT.Rows(i).Item("CST_Amount")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Net_Amount(i) = HelpDT.Rows(i).Item("Net_Amount")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Amount_Paid(i) = HelpDT.Rows(i).Item("Update_Received_Amount")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Credit_Note_Amount(i) = HelpDT.Rows(i).Item("Update_Credit_Note_Amount")
                    ' The same balance is computed again on the client with Val. For example, Net
                    ' 1000, received 600 and credit note 150 give 1000 - (600 + 150) = 250.
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Balance_Amount(i) = Val(HelpDT.Rows(i).Item("Net_Amount")) - Val((Val(HelpDT.Rows(i).Item("Update_Received_Amount")) + Val(HelpDT.Rows(i).Item("Update_Credit_Note_Amount"))))
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Remarks(i) = HelpDT.Rows(i).Item("Remarks")
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Type(i) = HelpDT.Rows(i).Item("Type")
                    ' This copies the SQL-computed Balance, so both Balance_Amount and Balance
                    ' exist in the result for each row.
                    ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Balance(i) = HelpDT.Rows(i).Item("Balance")
                Next
                ELMEVEX_PaymentReceiptSalesBillMultipleHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Picks a single branch opening-balance record with the single-select frmHelp rather than
    ''' frmHelpmulti, and returns it in an ELMEVEX_MOQType.
    ''' </summary>
    Public Function ELMEVEX_BranchOpeninigbalanceHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MOQType

        ' Eight slots are created and indices 0 to 6 are filled.
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "Company_Name"
        StrColName(1) = "Branch_Name"
        StrColName(2) = "Company_id"
        StrColName(3) = "Branch_id"
        StrColName(4) = "Opening_date"
        StrColName(5) = "WareHouseId"
        StrColName(6) = "WareHouse_Name"

        StrColCap(0) = "Company_Name"
        StrColCap(1) = "Branch_Name"
        StrColCap(2) = "Company_id"
        StrColCap(3) = "Branch_id"
        StrColCap(4) = "Opening_date"
        StrColCap(5) = "WareHouseId"
        StrColCap(6) = "WareHouse_Name"

        StrColWidth(0) = 180
        StrColWidth(1) = 180
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 180

        ' Inner joins to company, branch and warehouse drop any opening-balance row that lacks a
        ' match in one of them. Distinct collapses repeated combinations, and the date comes back
        ' as dd/mm/yyyy text.
        HelpQry = "select distinct TCM.Company_Name,TB.Branch_Name,TBM.Company_id,TBM.Branch_id,Convert(Varchar(10),Opening_date,103) as  Opening_date,TBM.WareHouseId,TBW.WareHouse_Name  from ELMEVEX_Branch_Wise_Opening_Balance as TBM,ELMEVEX_COMPANY_WAREHOUSE TBW,ELMEVEX_COMPANY_BRANCH as TB,ELMEVEX_COMPANY_MST as TCM where TBM.Company_id=TCM.Company_Id and TB.Branch_Id=TBM.Branch_id and TBM.WareHouseId=TBW.WareHouse_Id "
        HelpQry = HelpQry & StrCond

        Dim Frmobj As New frmHelp

        ' This form's PopulateControls takes a fifth argument, passed here as True.
        If Frmobj.PopulateControls(1, "Opening Balance Help", 1, Trim(StrDefText), True) = True Then
            Frmobj.ShowDialog()
        End If
        Frmobj.Dispose()
        Try
            ' Only the first row of HelpDT is used, even if it holds several.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_BranchOpeninigbalanceHelp.Ret = True
                ' Text fields go through Trim and ids through Val, so ids come back as numbers and
                ' names lose surrounding spaces.
                ELMEVEX_BranchOpeninigbalanceHelp.Company_NAME = Trim(HelpDT.Rows(0)("Company_Name"))
                ELMEVEX_BranchOpeninigbalanceHelp.Branch_NAME = Trim(HelpDT.Rows(0)("Branch_Name"))
                ELMEVEX_BranchOpeninigbalanceHelp.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                ELMEVEX_BranchOpeninigbalanceHelp.company_id = Val(HelpDT.Rows(0)("company_id"))
                ELMEVEX_BranchOpeninigbalanceHelp.Opening_date = Trim(HelpDT.Rows(0)("Opening_date"))
                ELMEVEX_BranchOpeninigbalanceHelp.WareHouseId = Val(HelpDT.Rows(0)("WareHouseId"))
                ELMEVEX_BranchOpeninigbalanceHelp.WareHouseName = Trim(HelpDT.Rows(0)("WareHouse_Name"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
