' Lists purchase bill headers in a multi-select help dialog and returns the rows left in HelpDT as
' parallel arrays, one array per column. The function first fills the shared StrColName, StrColCap
' and StrColWidth arrays and the shared HelpQry text, and only then opens frmHelpmulti, so these
' must be ready before PopulateControls runs. After the dialog is disposed, the rows in HelpDT are
' copied into the returned ELMEVEX_PurchaseBillTypeMulti. Ret is set True only once every row has
' been copied. If HelpDT is empty, or an exception stops the copy, Ret is never set.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' StrCond is appended unchanged after "Where 1=1", so a filter must begin with a space and
    ''' "and", e.g. " and H.Branch_Id=2" gives "... Where 1=1  and H.Branch_Id=2". The empty default
    ''' leaves every header in the list. StrDefText is trimmed and passed to PopulateControls as its
    ''' fourth argument.
    ''' </summary>
    Public Function ELMEVEX_PurchaseBillNewHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PurchaseBillTypeMulti
        Dim i As Integer
        Dim Asninst As Integer
        ' The three arrays are index-aligned, so entry n of each describes the same column. ReDim
        ' with 45 gives indexes 0 to 45, but only 0 to 44 are assigned below, so index 45 keeps
        ' its default value in all three.
        ReDim StrColName(45)
        ReDim StrColCap(45)
        ReDim StrColWidth(45)

        ' These names follow the SELECT column order in HelpQry. Entry 7 keeps the "c." table
        ' prefix that the query uses for Customer_Name.
        StrColName(0) = "PurNo"
        StrColName(1) = "PurId"
        StrColName(2) = "PurDate"
        StrColName(3) = "PurInvNo"
        StrColName(4) = "PurInvDate"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "Customer_Code"
        StrColName(7) = "c.Customer_Name"
        StrColName(8) = "Remarks"
        StrColName(9) = "VatAmt"
        StrColName(10) = "CstAmt"
        StrColName(11) = "DiscAmt"
        StrColName(12) = "NetAmt"
        StrColName(13) = "Currency_Id"
        StrColName(14) = "Currency"
        StrColName(15) = "Branch_Id"
        StrColName(16) = "Branch_Name"
        StrColName(17) = "Othercharge"
        StrColName(18) = "EXCHANGE_RATE"
        StrColName(19) = "BillType"
        StrColName(20) = "PayMode"
        StrColName(21) = "DiscId"
        StrColName(22) = "BillDisc"
        StrColName(23) = "Total_Amount_AED"
        StrColName(24) = "Discount_Amount_AED"
        StrColName(25) = "VAT_Amount_AED"
        StrColName(26) = "Net_Amount_AED"
        'Sourceon16/07/2019
        StrColName(27) = "Warehouse_Id"
        StrColName(28) = "Warehouse_Name"
        StrColName(29) = "Total_Amount"
        StrColName(30) = "ExciseAmt"
        StrColName(31) = "PBType"
        StrColName(32) = "Update_Bill_Amount"
        StrColName(33) = "Update_Debit_Note_Amount"
        StrColName(34) = "StateId"
        StrColName(35) = "PlaceofSupply"
        StrColName(36) = "StateCode"
        StrColName(37) = "SGSTAmt"
        StrColName(38) = "IGSTAmt"
        StrColName(39) = "RoundOffId"
        StrColName(40) = "RoundOff"
        StrColName(41) = "RoundOffAmt"
        StrColName(42) = "RegisterType"
        StrColName(43) = "Round_off_status"
        StrColName(44) = "Updated_In_Tally"
        'End Sourceon16/07/2019
        StrColCap(0) = "Voucher No"
        StrColCap(1) = "PurId"
        StrColCap(2) = "Voucher Date"
        StrColCap(3) = "PurInv No"
        StrColCap(4) = "PurInv Date"
        StrColCap(5) = "Supplier Id"
        StrColCap(6) = "Supplier Code"
        StrColCap(7) = "Supplier Name"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "VatAmt"
        StrColCap(10) = "CstAmt"
        StrColCap(11) = "DiscAmt"
        StrColCap(12) = "NetAmt"
        StrColCap(13) = "CurrencyId"
        StrColCap(14) = "Currency"
        StrColCap(15) = "Branch_Id"
        StrColCap(16) = "Branch_Name"
        StrColCap(17) = "Othercharge"
        StrColCap(18) = "EXCHANGE_RATE"
        StrColCap(19) = "BillType"
        StrColCap(20) = "PayMode"
        StrColCap(21) = "DiscId"
        StrColCap(22) = "BillDisc"
        StrColCap(23) = "Total_Amount_AED"
        StrColCap(24) = "Discount_Amount_AED"
        StrColCap(25) = "VAT_Amount_AED"
        StrColCap(26) = "Net_Amount_AED"
        'Sourceon16/07/2019
        StrColCap(27) = "Warehouse_Id"
        StrColCap(28) = "Warehouse_Name"
        StrColCap(29) = "Total_Amount"
        StrColCap(30) = "ExciseAmt"
        StrColCap(31) = "PBType"
        StrColCap(32) = "Update_Bill_Amount"
        StrColCap(33) = "Update_Debit_Note_Amount"
        StrColCap(34) = "StateId"
        StrColCap(35) = "PlaceofSupply"
        StrColCap(36) = "StateCode"
        StrColCap(37) = "SGSTAmt"
        StrColCap(38) = "IGSTAmt"
        StrColCap(39) = "RoundOffId"
        StrColCap(40) = "RoundOff"
        StrColCap(41) = "RoundOffAmt"
        StrColCap(42) = "RegisterType"
        StrColCap(43) = "Round_off_status"
        StrColCap(44) = "Updated_In_Tally"
        'End Sourceon16/07/2019
        StrColWidth(0) = 80
        StrColWidth(1) = 0
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 50
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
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
        'Sourceon 16/07/2019
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0
        StrColWidth(33) = 0
        StrColWidth(34) = 0
        StrColWidth(35) = 0
        StrColWidth(36) = 0
        StrColWidth(37) = 0
        StrColWidth(38) = 0
        StrColWidth(39) = 0
        StrColWidth(40) = 0
        StrColWidth(41) = 0
        StrColWidth(42) = 0
        StrColWidth(43) = 0
        StrColWidth(44) = 0

        ' DISTINCT is needed because the join to Elmevex_PurchaseBill_Dtl repeats a header once
        ' per detail line. No detail column is selected, so those repeats collapse back to one row
        ' per header. Style 103 turns both dates into dd/mm/yyyy text, which is why they are later
        ' read with Trim rather than as dates. The isnull wrappers guarantee that DiscId, BillDisc
        ' and Warehouse_Id arrive as 0 and Warehouse_Name as empty text when the header or the
        ' warehouse join has nothing. "Where 1=1" lets StrCond start with "and" without first
        ' checking whether a WHERE clause exists.
        HelpQry = " Select distinct PurNo,h.PurId,convert(varchar(10),PurDate,103) as PurDate,PurInvNo, " & _
                  " convert(varchar(10),PurInvDate,103) as PurInvDate,Supplier_Id,C.Customer_Code,C.Customer_Name, " & _
                  " Remarks,H.VAT_Amount as VatAmt,H.CST_Amount as CstAmt,H.Discount_Amount as DiscAmt,H.Net_Amount as NetAmt, " & _
                  " H.CURRENCY_ID as CurrencyId,Currency,BRL.Branch_Id,BRL.Branch_Name,Othercharge,H.EXCHANGE_RATE,H.BillType,H.PayMode, " & _
                  " isnull(H.DiscId,0) as DiscId,isnull(H.BillDisc,0) as BillDisc,H.Total_Amount_AED,H.Discount_Amount_AED,H.VAT_Amount_AED, " & _
                  " H.Net_Amount_AED,isnull(H.Warehouse_Id,0) as Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name, " & _
                  " H.Total_Amount, H.ExciseAmt, H.PBType,H.Update_Bill_Amount,H.Update_Debit_Note_Amount,H.StateId,H.PlaceofSupply,H.StateCode,H.SGSTAmt,H.IGSTAmt,H.RoundOffId,H.RoundOff," & _
                  " H.RoundOffAmt,c.RegisterType,H.Round_off_status,Updated_In_Tally " & _
                  " from Elmevex_PurchaseBill_Hdr H " & _
                  "  left outer join Elmevex_PurchaseBill_Dtl as pd on pd.PurId =h.Purid " & _
                  "  left outer join ELMEVEX_Customer_Mst as CMM on H.DiscId = CMM.Customer_Id " & _
                  " left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on H.Warehouse_Id=WR.Warehouse_Id " & _
                  " left outer join elmevex_Customer_Mst as C on Supplier_Id=C.Customer_Id " & _
                  "  left outer join CurrencyMaster as CU on (H.CURRENCY_ID=CU.CurrencyId) " & _
                  " left outer join Elmevex_Company_Branch as BRL on (BRL.Branch_Id=H.Branch_Id) " & _
                  " Where 1=1 "
        ' StrCond becomes part of the SQL text exactly as given, so any values inside it must
        ' already be written as SQL literals.
        HelpQry = HelpQry & StrCond

        ' The dialog is shown only when PopulateControls returns True. It is disposed on both
        ' paths, and HelpDT is read below either way.
        Dim frmHP As New frmHelpmulti
        If frmHP.PopulateControls(0, "Purchase Bill Help", 1, Trim(StrDefText)) = True Then frmHP.ShowDialog()
        frmHP.Dispose()


        ' If HelpDT is Nothing or a row conversion throws, control lands in the Catch. The caller
        ' then gets whatever was filled so far, with Ret not set.
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Asninst is the upper bound, not the count. With 3 rows it is 2, so each ReDim
                ' below creates 3 elements, 0 to 2.
                Asninst = HelpDT.Rows.Count - 1

                ' Every result array is resized to the same bound, so index i refers to the same
                ' header in each. ReDim without Preserve starts each array empty.
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PurNo(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PurId(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PurDate(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PurInvNo(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PurInvDate(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Supplier_Id(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Supplier_Code(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Supplier_Name(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Remarks(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.VatAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.CstAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.DiscAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.NetAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.CurrencyId(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Currency(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Branch_Id(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Branch_Name(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Othercharge(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.EXCHANGE_RATE(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.BillType(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PayMode(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.DiscId(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.BillDisc(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Total_Amount_AED(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Discount_Amount_AED(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.VAT_Amount_AED(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Net_Amount_AED(Asninst)
                'Sourceon 16/07/2019 
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.WarehouseName(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.WarehouseID(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Total_Amount(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.ExciseAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PBType(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Update_Bill_Amount(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Update_Debit_Note_Amount(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.StateId(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.PlaceofSupply(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.StateCode(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.SGSTAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.IGSTAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.RoundoffId(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Roundoff(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.RoundoffAmt(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.RegisterType(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.Roundoffstatus(Asninst)
                ReDim ELMEVEX_PurchaseBillNewHelpMulti.UpdatedinTally(Asninst)
                ' End Sourceon 16/07/2019


                For i = 0 To Asninst
                    ' Text columns go through Trim and numeric columns through Val. Val reads only
                    ' the leading number, so "12.5abc" gives 12.5 and text with no leading digits
                    ' gives 0. Outer-joined columns such as Customer_Code, Currency and
                    ' Branch_Name come back as DBNull when there is no match. Converting DBNull to
                    ' a String for Trim raises an exception, which the Catch reports.
                    ELMEVEX_PurchaseBillNewHelpMulti.PurNo(i) = Trim(HelpDT.Rows(i).Item("PurNo"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PurId(i) = Val(HelpDT.Rows(i).Item("PurId"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PurId(i) = Val(HelpDT.Rows(i).Item("PurId"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PurDate(i) = Trim(HelpDT.Rows(i).Item("PurDate"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PurInvNo(i) = Trim(HelpDT.Rows(i).Item("PurInvNo"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PurInvDate(i) = Trim(HelpDT.Rows(i).Item("PurInvDate"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Supplier_Id(i) = Val(HelpDT.Rows(i).Item("Supplier_Id"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Supplier_Code(i) = Trim(HelpDT.Rows(i).Item("Customer_Code"))
                    ' Customer_Name is read by position, not by name. Position 7 in the SELECT
                    ' list is C.Customer_Name, so moving columns in HelpQry changes what lands
                    ' here.
                    ELMEVEX_PurchaseBillNewHelpMulti.Supplier_Name(i) = Trim(HelpDT.Rows(i).Item(7))
                    ELMEVEX_PurchaseBillNewHelpMulti.Remarks(i) = Trim(HelpDT.Rows(i).Item("Remarks"))
                    ELMEVEX_PurchaseBillNewHelpMulti.VatAmt(i) = Val(HelpDT.Rows(i).Item("VatAmt"))
                    ELMEVEX_PurchaseBillNewHelpMulti.CstAmt(i) = Val(HelpDT.Rows(i).Item("CstAmt"))
                    ELMEVEX_PurchaseBillNewHelpMulti.DiscAmt(i) = Val(HelpDT.Rows(i).Item("DiscAmt"))
                    ELMEVEX_PurchaseBillNewHelpMulti.NetAmt(i) = Val(HelpDT.Rows(i).Item("NetAmt"))
                    ' This read is also by position. Position 13 is H.CURRENCY_ID, aliased
                    ' CurrencyId, so the SELECT order must keep it there.
                    ELMEVEX_PurchaseBillNewHelpMulti.CurrencyId(i) = Val(HelpDT.Rows(i).Item(13))
                    ELMEVEX_PurchaseBillNewHelpMulti.Currency(i) = Trim(HelpDT.Rows(i).Item("Currency"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Branch_Id(i) = Val(HelpDT.Rows(i).Item("Branch_Id"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Branch_Name(i) = Trim(HelpDT.Rows(i).Item("Branch_Name"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Othercharge(i) = Val(HelpDT.Rows(i).Item("Othercharge"))
                    ELMEVEX_PurchaseBillNewHelpMulti.EXCHANGE_RATE(i) = Val(HelpDT.Rows(i).Item("EXCHANGE_RATE"))
                    ELMEVEX_PurchaseBillNewHelpMulti.BillType(i) = Trim(HelpDT.Rows(i).Item("BillType"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PayMode(i) = Trim(HelpDT.Rows(i).Item("PayMode"))
                    ELMEVEX_PurchaseBillNewHelpMulti.DiscId(i) = Val(HelpDT.Rows(i).Item("DiscId"))
                    ELMEVEX_PurchaseBillNewHelpMulti.BillDisc(i) = Val(HelpDT.Rows(i).Item("BillDisc"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Total_Amount_AED(i) = Val(HelpDT.Rows(i).Item("Total_Amount_AED"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Discount_Amount_AED(i) = Val(HelpDT.Rows(i).Item("Discount_Amount_AED"))
                    ELMEVEX_PurchaseBillNewHelpMulti.VAT_Amount_AED(i) = Val(HelpDT.Rows(i).Item("VAT_Amount_AED"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Net_Amount_AED(i) = Val(HelpDT.Rows(i).Item("Net_Amount_AED"))
                    'Sourceon 16/07/2019 
                    ELMEVEX_PurchaseBillNewHelpMulti.WarehouseName(i) = Trim(HelpDT.Rows(i).Item("Warehouse_Name"))
                    ELMEVEX_PurchaseBillNewHelpMulti.WarehouseID(i) = Val(HelpDT.Rows(i).Item("Warehouse_Id"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Total_Amount(i) = Val(HelpDT.Rows(i).Item("Total_Amount"))
                    ELMEVEX_PurchaseBillNewHelpMulti.ExciseAmt(i) = Val(HelpDT.Rows(i).Item("ExciseAmt"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PBType(i) = Trim(HelpDT.Rows(i).Item("PBType"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Update_Bill_Amount(i) = Val(HelpDT.Rows(i).Item("Update_Bill_Amount"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Update_Debit_Note_Amount(i) = Val(HelpDT.Rows(i).Item("Update_Debit_Note_Amount"))
                    ELMEVEX_PurchaseBillNewHelpMulti.StateId(i) = Val(HelpDT.Rows(i).Item("StateId"))
                    ELMEVEX_PurchaseBillNewHelpMulti.PlaceofSupply(i) = Trim(HelpDT.Rows(i).Item("PlaceofSupply"))
                    ELMEVEX_PurchaseBillNewHelpMulti.StateCode(i) = Trim(HelpDT.Rows(i).Item("StateCode"))
                    ELMEVEX_PurchaseBillNewHelpMulti.SGSTAmt(i) = Val(HelpDT.Rows(i).Item("SGSTAmt"))
                    ELMEVEX_PurchaseBillNewHelpMulti.IGSTAmt(i) = Val(HelpDT.Rows(i).Item("IGSTAmt"))
                    ' RoundOffId and RoundOffAmt go through Val, while RoundOff goes through Trim.
                    ' The same source prefix therefore yields a number in two fields and text in
                    ' the third.
                    ELMEVEX_PurchaseBillNewHelpMulti.RoundoffId(i) = Val(HelpDT.Rows(i).Item("RoundOffId"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Roundoff(i) = Trim(HelpDT.Rows(i).Item("RoundOff"))
                    ELMEVEX_PurchaseBillNewHelpMulti.RoundoffAmt(i) = Val(HelpDT.Rows(i).Item("RoundOffAmt"))
                    ELMEVEX_PurchaseBillNewHelpMulti.RegisterType(i) = Trim(HelpDT.Rows(i).Item("RegisterType"))
                    ELMEVEX_PurchaseBillNewHelpMulti.Roundoffstatus(i) = Trim(HelpDT.Rows(i).Item("Round_off_status"))
                    ELMEVEX_PurchaseBillNewHelpMulti.UpdatedinTally(i) = Trim(HelpDT.Rows(i).Item("Updated_In_Tally"))
                    ' End Sourceon 16/07/2019
                Next i
                ' This line is reached only after the loop finishes without an exception, so Ret
                ' being True means every array holds Asninst + 1 complete rows.
                ELMEVEX_PurchaseBillNewHelpMulti.Ret = True
            End If

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user. The
            ' function then returns the partly filled structure rather than rethrowing.
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
End Namespace
