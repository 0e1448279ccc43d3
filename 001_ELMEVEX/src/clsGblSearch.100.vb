' Four lookup functions let the user pick a payment receipt, a material transfer, a material
' transfer receipt or a contra voucher from a modal frmHelp list. Each one follows the same order:
' fill the shared StrColName, StrColCap and StrColWidth arrays, set the shared HelpQry to a select
' statement, populate and show the dialog, dispose it, and then copy the first row of the shared
' HelpDT into a typed structure that it returns. The optional StrCond text is spliced into the SQL
' unchanged, so callers pass a fragment that starts with AND. The receipt lookup also builds a
' per-user table before its query runs.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns the chosen receipt with Ret set to 1, or the structure at its default values when
    ''' HelpDT has no rows. Detail rows are joined in so that the customer name can be shown, and
    ''' duplicates are removed later by row number.
    ''' </summary>
    Public Function ELMEVEX_PaymentReceiptHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PaymentReceiptType
        ' New Object(22) creates 23 slots, indexed 0 to 22. Only 0 to 20 are filled below, so
        ' slots 21 and 22 stay Nothing.
        StrColName = New Object(22) {}
        StrColCap = New Object(22) {}
        StrColWidth = New Object(22) {}

        ' These names match the column aliases in HelpQry's select list, index by index.
        StrColName(0) = "Payment_Receipt_Id"
        StrColName(1) = "Payment_Receipt_No"
        StrColName(2) = "Prefix"
        StrColName(3) = "Payment_Receipt_Date"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Mode_Of_Payment"
        StrColName(6) = "Payment_Receipt_Amount"
        StrColName(7) = "Mode_Of_Payment_No"
        StrColName(8) = "Mode_Of_Payment_Date"
        StrColName(9) = "Bank_Name"
        StrColName(10) = "Deposit_Bank_Id"
        StrColName(11) = "Remarks"
        StrColName(12) = "Type"
        StrColName(13) = "AgainstBill"
        StrColName(14) = "Branch_Id"
        StrColName(15) = "Branch_Name"
        StrColName(16) = "Pdc"
        StrColName(17) = "PdcDate"
        StrColName(18) = "Paymode"
        StrColName(19) = "Updated_In_Tally"
        StrColName(20) = "Fiscal_Year"

        ' Index 2 (Prefix) reuses the "Receipt No" caption, but its width of 0 below keeps it out
        ' of view next to index 1.
        StrColCap(0) = "Receipt Id"
        StrColCap(1) = "Receipt No"
        StrColCap(2) = "Receipt No"
        StrColCap(3) = "Receipt Date"
        StrColCap(4) = "Customer_Name"
        StrColCap(5) = "Mode Of Payment"
        StrColCap(6) = "Receipt Amount"
        StrColCap(7) = "Payment No"
        StrColCap(8) = "Payment Date"
        StrColCap(9) = "Bank Name"
        StrColCap(10) = "Deposit Bank Id"
        StrColCap(11) = "Narration"
        StrColCap(12) = "Type"
        StrColCap(13) = "AgainstBill"
        StrColCap(14) = "Branch_Id"
        StrColCap(15) = "Branch_Name"
        StrColCap(16) = "Pdc"
        StrColCap(17) = "PdcDate"
        StrColCap(18) = "Paymode"
        StrColCap(19) = "Updated_In_Tally"
        StrColCap(20) = "Fiscal_Year"

        ' A width of 0 gives a column no visible space in the list, but its value still comes back
        ' in HelpDT for the copy below.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 200
        StrColWidth(5) = 0
        StrColWidth(6) = 150
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0

        ' The temp table name carries gblUserId, so for user 5 it is TEMPRECEIPTHELP5 and each
        ' user rebuilds only their own copy.
        Dim objWoven As New WovenServ.WovenService
        ' The batch drops any earlier copy and then uses SELECT INTO, which fails if the table
        ' already exists. The join to the detail table gives one row per detail line, so
        ' ROW_NUMBER restarts at 1 for each receipt id. StrCond is followed directly by "Order
        ' by", so a condition should end with a space.
        objWoven.ExecuteQuery(" IF EXISTS   (SELECT *  FROM sysObjects " & " WHERE name like  'TEMPRECEIPTHELP" & gblUserId & "' and type='u')" & " begin  Drop table TEMPRECEIPTHELP" & gblUserId & " end" & " select  ROW_NUMBER() OVER(PARTITION BY PRH.Payment_Receipt_Id ORDER BY PRH.Payment_Receipt_Id DESC) AS row_number , PRH.Payment_Receipt_Id, Payment_Receipt_Detail_Id, Payment_Receipt_No, PRH.prefix," & " Convert(varchar(10), Payment_Receipt_Date, 103) as Payment_Receipt_Date,cm.Customer_Name as Customer_Name,Mode_Of_Payment, Payment_Receipt_Amount," & "Mode_Of_Payment_No,Convert(varchar(10), Mode_Of_Payment_Date,103) as Mode_Of_Payment_Date, Bank_Name,Deposit_Bank_Id,Remarks,PRH.Type,PRH.AgainstBill," & "BRL.Branch_Id,BRL.Branch_Name,PRH.Pdc,Convert(varchar(10),PRH.PdcDate,103) as PdcDate,isnull(paymode,'') as Paymode,Updated_In_Tally,PRH.Fiscal_Year" & " INTO TEMPRECEIPTHELP" & gblUserId & " from ELMEVEX_PAYMENT_RECEIPT_HEADER as PRH,ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_Payment_Receipt_Detail as PRD,ELMEVEX_CUSTOMER_MST AS CM  " & " Where   PRH.Branch_Id=BRL.Branch_Id " & " AND PRD.Payment_Receipt_Id=PRH.Payment_Receipt_Id AND PRD.LedgerId=CM.Customer_Id  " & StrCond & "Order by PRH.Payment_Receipt_Id Desc ")

        ' Keeping only row_number 1 lists each receipt once, together with the customer of one of
        ' its detail lines. Style 103 formats dates as dd/mm/yyyy.
        HelpQry = " select   Payment_Receipt_Id,Payment_Receipt_No,prefix,Convert(varchar(10),Payment_Receipt_Date,103) as Payment_Receipt_Date,Customer_Name as Customer_Name,Mode_Of_Payment, Payment_Receipt_Amount,Mode_Of_Payment_No,Convert(varchar(10), Mode_Of_Payment_Date,103) as Mode_Of_Payment_Date,Bank_Name,Deposit_Bank_Id,Remarks,Type, " & " AgainstBill,Branch_Id,Branch_Name,Pdc,Convert(varchar(10),PdcDate,103) as PdcDate,isnull(paymode,'') as Paymode,Updated_In_Tally,Fiscal_Year " & " FROM TEMPRECEIPTHELP" & gblUserId & " where ROW_NUMBER=1   "
        HelpQry = HelpQry & " Order by Payment_Receipt_Id Desc"

        Dim DefaultID As Long = 1
        Dim HelpDg As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. HelpDT is read below either
        ' way.
        If HelpDg.PopulateControls(DefaultID, "Account Receipt Help", 1, Trim(StrDefText), True) = True Then
            HelpDg.ShowDialog()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after the user's choice.
        HelpDg.Dispose()
        ' A structure local starts with every field at its default value, and that is what is
        ' returned when no row was picked.
        Dim ELMEVEX_PaymentReceipt As ELMEVEX_PaymentReceiptType
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_PaymentReceipt.Ret = 1
                ELMEVEX_PaymentReceipt.Payment_Receipt_Id = Val(HelpDT.Rows(0)("Payment_Receipt_Id"))
                ELMEVEX_PaymentReceipt.Payment_Receipt_No = Trim(HelpDT.Rows(0)("Payment_Receipt_No"))
                ' Positions 3, 8 and 17 are the three date columns in HelpQry's select order.
                ' Reordering that list would shift these reads.
                ELMEVEX_PaymentReceipt.Payment_Receipt_Date = Trim(HelpDT.Rows(0)(3))
                ELMEVEX_PaymentReceipt.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_PaymentReceipt.Mode_Of_Payment = Trim(HelpDT.Rows(0)("Mode_Of_Payment"))
                ELMEVEX_PaymentReceipt.Payment_Receipt_Amount = Val(HelpDT.Rows(0)("Payment_Receipt_Amount"))
                ' Reading through ToString turns a database NULL into an empty string. Fields
                ' passed straight to Trim would throw on NULL and end up in the Catch.
                ELMEVEX_PaymentReceipt.Mode_Of_Payment_No = Trim(HelpDT.Rows(0)("Mode_Of_Payment_No").ToString)
                ELMEVEX_PaymentReceipt.Mode_Of_Payment_Date = Trim(HelpDT.Rows(0)(8).ToString)
                ELMEVEX_PaymentReceipt.Bank_Name = Trim(HelpDT.Rows(0)("Bank_Name").ToString)
                ELMEVEX_PaymentReceipt.Deposit_Bank_Id = Val(HelpDT.Rows(0)("Deposit_Bank_Id"))
                ELMEVEX_PaymentReceipt.Remarks = Trim(HelpDT.Rows(0)("Remarks").ToString)
                ELMEVEX_PaymentReceipt.Type = Trim(HelpDT.Rows(0)("Type"))
                ' AgainstBill is copied as the raw column value, with no trimming or conversion.
                ELMEVEX_PaymentReceipt.AgainstBill = HelpDT.Rows(0)("AgainstBill")
                ELMEVEX_PaymentReceipt.Prefix = Trim(HelpDT.Rows(0)("Prefix").ToString)
                ELMEVEX_PaymentReceipt.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                ELMEVEX_PaymentReceipt.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                ELMEVEX_PaymentReceipt.Pdc = Trim(HelpDT.Rows(0)("Pdc").ToString)
                ELMEVEX_PaymentReceipt.Paymode = Trim(HelpDT.Rows(0)("Paymode"))
                ELMEVEX_PaymentReceipt.PdcDate = Trim(HelpDT.Rows(0)(17).ToString)
                ELMEVEX_PaymentReceipt.UpdatedinTally = Trim(HelpDT.Rows(0)("Updated_In_Tally").ToString)
                ELMEVEX_PaymentReceipt.Fiscal_Year = Trim(HelpDT.Rows(0)("Fiscal_Year"))
            End If
        Catch ex As Exception
            ' Ret becomes False after a failure, but any fields assigned before the failing line
            ' keep their values.
            ELMEVEX_PaymentReceipt.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return ELMEVEX_PaymentReceipt


    End Function

    ''' <summary>
    ''' Looks up a material transfer by joining its header to its detail rows and to two aliases of
    ''' the warehouse table. One alias is for the source warehouse, and the other matches
    ''' Tobranch_Id against Warehouse_Id.
    ''' </summary>
    Public Function ELMEVEX_MaterialTransferHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MaterilaTrasReceipt


        ' Eight slots are created (0 to 7), and seven columns are described.
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "Return_Id"
        StrColName(1) = "Mtr_No"
        StrColName(2) = "Mtr_Date"
        StrColName(3) = "FromWarehouseid"
        StrColName(4) = "FromWarehouseName"
        StrColName(5) = "Tobranch_Id"
        StrColName(6) = "Warehouse_Name"

        StrColCap(0) = "Return_Id"
        StrColCap(1) = "Mtr_No"
        StrColCap(2) = "Mtr_Date"
        StrColCap(3) = "FromWarehouseid"
        StrColCap(4) = "FromWarehouseName"
        StrColCap(5) = "Tobranch_Id"
        StrColCap(6) = "Warehouse_Name"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 0
        StrColWidth(6) = 150

        ' DISTINCT folds the one-row-per-detail-line join back into one row per transfer. No Order
        ' by is added, so the list order is left to the server.
        HelpQry = " select distinct BRH.Return_Id,BRH.Mtr_No,convert(varchar(10),Mtr_Date,103) as Mtr_Date,BRH.Warehouse_Id as FromWarehouseid,CW.Warehouse_Name as FromWarehouseName,BRH.Tobranch_Id,CWW.Warehouse_Name from ELMEVEX_BrachReturn_Header as BRH, ELMEVEX_BrachReturn_Detail as BRD, " & _
                  " ELMEVEX_COMPANY_WAREHOUSE as CW,ELMEVEX_COMPANY_WAREHOUSE as CWW where BRH.Return_Id = BRD.Return_Id and BRH.Warehouse_Id = CW.Warehouse_Id  and " & _
                  " BRH.Tobranch_Id = CWW.Warehouse_Id  "
        ' StrCond is appended after the last join condition and should therefore begin with AND.
        HelpQry = HelpQry & StrCond


        Dim ELMEVEX_MaterialTransfer As ELMEVEX_MaterilaTrasReceipt

        Dim DefaultID As Long = 1
        Dim HelpDg As New frmHelp
        If HelpDg.PopulateControls(DefaultID, "Material Transfer Help ", 1, Trim(StrDefText), True) = True Then
            HelpDg.ShowDialog()
        End If
        HelpDg.Dispose()


        Try
            ' Indexes 3 and 4 below are FromWarehouseid and FromWarehouseName, the aliased source
            ' columns in HelpQry.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_MaterialTransfer.Ret = 1
                ELMEVEX_MaterialTransfer.Return_Id = Val(HelpDT.Rows(0)("Return_Id"))
                ELMEVEX_MaterialTransfer.Mtr_No = Trim(HelpDT.Rows(0)("Mtr_No"))
                ELMEVEX_MaterialTransfer.Mtr_Date = Trim(HelpDT.Rows(0)("Mtr_Date"))
                ELMEVEX_MaterialTransfer.FromWarehouseid = Val(HelpDT.Rows(0)(3))
                ELMEVEX_MaterialTransfer.FromWarehouseName = Trim(HelpDT.Rows(0)(4))
                ELMEVEX_MaterialTransfer.Tobranch_Id = Val(HelpDT.Rows(0)("Tobranch_Id"))
                ELMEVEX_MaterialTransfer.Warehouse_Name = Trim(HelpDT.Rows(0)("Warehouse_Name"))

            End If
        Catch ex As Exception
            ELMEVEX_MaterialTransfer.Ret = False
            MsgBox(ex.ToString)
        End Try


        Return ELMEVEX_MaterialTransfer
    End Function

    ''' <summary>
    ''' Looks up material transfer receipts. It joins the transfer header to the branch-return
    ''' header through MTH.MTR_No = BRH.Return_Id, and it left-joins the warehouse table twice: once
    ''' for the receiving warehouse and once for FromBranch_id.
    ''' </summary>
    Public Function ELMEVEX_MatTransRecSearchHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MaterilaTrasRecSearch


        ' Thirteen slots are created (0 to 12), and twelve columns are filled. Only Tr_No and
        ' Branch_Name and Tr_Date have non-zero widths.
        StrColName = New Object(12) {}
        StrColCap = New Object(12) {}
        StrColWidth = New Object(12) {}

        StrColName(0) = "Mt_Return_Id"
        StrColName(1) = "Tr_No"
        StrColName(2) = "FromBranch_Id"
        StrColName(3) = "Branch_Name"
        StrColName(4) = "Tr_Date"
        StrColName(5) = "Mtr_No"
        StrColName(6) = "Mtr_Date"
        StrColName(7) = "Remarks"
        StrColName(8) = "Return_Id"
        StrColName(9) = "WareHouse_Name"
        StrColName(10) = "WareHouse_Id"
        StrColName(11) = "FromWareHouse_Name"

        StrColCap(0) = "Mt_Return_Id"
        StrColCap(1) = "Tr_No"
        StrColCap(2) = "FromBranch_Id"
        StrColCap(3) = "Branch_Name"
        StrColCap(4) = "Tr_Date"
        StrColCap(5) = "Mtr_No"
        StrColCap(6) = "Mtr_Date"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "Return_Id"
        StrColCap(9) = "WareHouse_Name"
        StrColCap(10) = "WareHouse_Id"
        StrColCap(11) = "FromWareHouse_Name"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' The ANSI left joins come first and the remaining tables are added with commas. The
        ' isnull defaults keep the nullable warehouse and remark columns from reaching Trim as
        ' NULL.
        HelpQry = " select MTH.Mt_Return_Id,MTH.Tr_No,MTH.FromBranch_Id,Branch_Name,Convert(varchar(10),MTH.Tr_Date,103) as Tr_Date,BRH.Mtr_No,Convert(varchar(10),BRH.Mtr_Date,103) as Mtr_Date, " & _
                  " isnull(MTH.Remarks,'') as Remarks,BRH.Return_Id,isnull(CM.WareHouse_Name,'') as WareHouse_Name,isnull(MTH.WareHouse_Id,0) as WareHouse_Id,isnull(CMM.WareHouse_Name,'') as FromWareHouse_Name from ELMEVEX_MaterialTransfer_Header as MTH" & _
                  " left outer join ELMEVEX_COMPANY_WAREHOUSE CM on CM.WareHouse_Id=MTH.WareHouse_Id left outer join ELMEVEX_COMPANY_WAREHOUSE as  CMM" & _
                  " on FromBranch_id = CMM.WareHouse_Id,ELMEVEX_BrachReturn_Header as BRH,ELMEVEX_COMPANY_BRANCH as BM" & _
                  " where  MTH.MTR_No = BRH.Return_Id and MTH.Branch_Id =BM.Branch_Id"
        ' There is no Order by, so StrCond can add conditions and also its own ordering.
        HelpQry = HelpQry & StrCond

        Dim ELMEVEX_MaterialTransfer As ELMEVEX_MaterilaTrasRecSearch

        Dim DefaultID As Long = 1
        Dim HelpDg As New frmHelp
        If HelpDg.PopulateControls(DefaultID, "Item Transfer Receipt Help ", 1, Trim(StrDefText), True) = True Then
            HelpDg.ShowDialog()
        End If
        HelpDg.Dispose()


        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_MaterialTransfer.Ret = 1
                ELMEVEX_MaterialTransfer.Mt_Return_Id = Val(HelpDT.Rows(0)("Mt_Return_Id"))
                ELMEVEX_MaterialTransfer.FromBranch_Id = Val(HelpDT.Rows(0)("FromBranch_Id"))
                ELMEVEX_MaterialTransfer.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                ' Tr_No and Mtr_No are read with Val, so a non-numeric number yields only its
                ' leading digits, for example "12A" gives 12.
                ELMEVEX_MaterialTransfer.Tr_No = Val(HelpDT.Rows(0)("Tr_No"))
                ELMEVEX_MaterialTransfer.Tr_Date = Trim(HelpDT.Rows(0)("Tr_Date"))
                ELMEVEX_MaterialTransfer.Mtr_No = Val(HelpDT.Rows(0)("Mtr_No"))
                ELMEVEX_MaterialTransfer.Mtr_Date = Trim(HelpDT.Rows(0)("Mtr_Date"))
                ELMEVEX_MaterialTransfer.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                ' Return_Id comes back through Trim as text, unlike the numeric ids around it.
                ELMEVEX_MaterialTransfer.Return_Id = Trim(HelpDT.Rows(0)("Return_Id"))
                ELMEVEX_MaterialTransfer.WareHouse = Trim(HelpDT.Rows(0)("WareHouse_Name"))
                ELMEVEX_MaterialTransfer.WareHouse_Id = Val(HelpDT.Rows(0)("WareHouse_Id"))
                ' Position 11 is FromWareHouse_Name, the second alias of WareHouse_Name in the
                ' select list.
                ELMEVEX_MaterialTransfer.FromWareHouse_Name = Trim(HelpDT.Rows(0)(11))
            End If
        Catch ex As Exception
            ELMEVEX_MaterialTransfer.Ret = False
            MsgBox(ex.ToString)
        End Try


        Return ELMEVEX_MaterialTransfer
    End Function

    ''' <summary>
    ''' Looks up contra vouchers. The bank's display name is taken from the customer master by
    ''' matching BankId to Customer_Id.
    ''' </summary>
    Public Function ContraHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ContraType
        ' Nine slots are created (0 to 8), and eight columns are filled.
        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "ContraId"
        StrColName(1) = "ContraNo"
        StrColName(2) = "ContraDate"
        StrColName(3) = "PostingDate"
        StrColName(4) = "BankId"
        StrColName(5) = "Customer_Name"
        StrColName(6) = "TotalAmount"
        StrColName(7) = "Narration"

        StrColCap(0) = "ContraId"
        ' The captions relabel ContraNo and ContraDate as voucher fields and Customer_Name as
        ' "Bank", while the data names stay as they are in the query.
        StrColCap(1) = "Voucher No"
        StrColCap(2) = "Voucher Date"
        StrColCap(3) = "Posting Date"
        StrColCap(4) = "BankId"
        StrColCap(5) = "Bank"
        StrColCap(6) = "TotalAmount"
        StrColCap(7) = "Narration"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 50
        StrColWidth(7) = 0

        ' "Where 1=1" lets every further condition, including the join and StrCond, start with
        ' AND. Dates use style 103 (dd/mm/yyyy) in a varchar(20).
        HelpQry = " Select ContraId,ContraNo,Convert(varchar(20),ContraDate,103)as ContraDate, " & _
                  " Convert(varchar(20),PostingDate,103)as PostingDate,BankId,CUS.Customer_Name,TotalAmount,Narration" & _
                  " From  tbl_Contra_Hdr as CO,elmevex_customer_mst as CUS Where 1=1 and CO.BankId=CUS.Customer_Id"

        HelpQry = HelpQry & StrCond
        ' Newest vouchers come first, because ContraId is sorted in descending order.
        HelpQry = HelpQry & " Order by ContraId Desc"

        Dim ELMEVEX_Contra As ELMEVEX_ContraType


        Dim DefaultID As Long = 1
        Dim HelpDg As New frmHelp
        If HelpDg.PopulateControls(DefaultID, "Contra Help", 1, Trim(StrDefText), True) = True Then
            HelpDg.ShowDialog()
        End If
        HelpDg.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_Contra.Ret = 1
                ELMEVEX_Contra.ContraId = Val(HelpDT.Rows(0)("ContraId"))
                ELMEVEX_Contra.Voucher_No = Trim(HelpDT.Rows(0)("ContraNo"))
                ELMEVEX_Contra.Voucher_Date = Trim(HelpDT.Rows(0)("ContraDate"))
                ELMEVEX_Contra.Posting_Date = Trim(HelpDT.Rows(0)("PostingDate"))
                ELMEVEX_Contra.BankId = Val(HelpDT.Rows(0)("BankId"))
                ' Customer_Name fills Bank, which matches the join on BankId.
                ELMEVEX_Contra.Bank = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_Contra.TotalAmount = Val(HelpDT.Rows(0)("TotalAmount"))
                ' Only Narration goes through ToString, so it is the one text field here that
                ' accepts a database NULL.
                ELMEVEX_Contra.Narration = Trim(HelpDT.Rows(0)("Narration").ToString)
            End If
        Catch ex As Exception
            ' As in the other lookups, a failure sets Ret to False and shows the full exception
            ' text to the user.
            ELMEVEX_Contra.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return ELMEVEX_Contra

    End Function

End Class
End Namespace
