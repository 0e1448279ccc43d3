' Lets a user pick one purchase bill from a help dialog and returns its header fields as an
' ELMEVEX_PurchaseBillType. The function first fills the column name, caption and width arrays and
' builds HelpQry, then opens frmHelp. Afterwards it reads the first row of HelpDT into the result.
' A caller learns whether a bill was picked from Ret, and StrCond narrows which bills the query
' returns.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the help form's PopulateControls. StrCond is appended
    ''' unchanged after "Where 1=1", so it must start with a connector such as " and ". An empty
    ''' StrCond adds no filter.
    ''' </summary>
    Function ELMEVEX_PurchaseBillNewHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PurchaseBillType
        ' ReDim with 47 gives 48 slots, indices 0 to 47, one per column below. Adding a column
        ' means raising all three bounds together.
        ReDim StrColName(47)
        ReDim StrColCap(47)
        ReDim StrColWidth(47)

        ' The three arrays are parallel, so index n of each describes the same column. Position 7
        ' carries the "c." alias prefix, while the other names are bare or aliases from the select
        ' list.
        StrColName(0) = "PurId"
        StrColName(1) = "PurNo"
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
        StrColName(45) = "IGSTApplicable"
        StrColName(46) = "Total_FreightCharges"
        StrColName(47) = "LandingCost"

        ' Captions relabel some columns for display: Customer_Code at index 6 appears as "Supplier
        ' Code" and Customer_Name at index 7 as "Supplier Name".
        StrColCap(0) = "PurId"
        StrColCap(1) = "Voucher No"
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
        StrColCap(12) = "Net Amount"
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
        StrColCap(45) = "IGSTApplicable"
        StrColCap(46) = "Total_FreightCharges"
        StrColCap(47) = "LandingCost"

        ' Only indices 1, 2, 3, 4, 7 and 12 get a nonzero width. These are voucher number and
        ' date, invoice number and date, supplier name and net amount. Every other column has
        ' width 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 80
        StrColWidth(3) = 60
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 150
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 80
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
        StrColWidth(45) = 0
        StrColWidth(46) = 0
        StrColWidth(47) = 0

        ' Style 103 in convert formats the dates as dd/mm/yyyy text. The join to
        ' Elmevex_PurchaseBill_Dtl can repeat a header once per detail line, and distinct
        ' collapses those repeats because no detail column is selected. The isnull wrappers turn
        ' missing discount, warehouse, freight and landing cost values into 0 or an empty string.
        ' "Where 1=1" lets StrCond be appended whether or not it holds a filter.
        HelpQry = " Select distinct h.PurId,PurNo,convert(varchar(10),PurDate,103) as PurDate,PurInvNo, " &
                  " convert(varchar(10),PurInvDate,103) as PurInvDate,Supplier_Id,C.Customer_Code,C.Customer_Name, " &
                  " Remarks,H.VAT_Amount as VatAmt,H.CST_Amount as CstAmt,H.Discount_Amount as DiscAmt,H.Net_Amount as NetAmt, " &
                  " H.CURRENCY_ID as CurrencyId,Currency,BRL.Branch_Id,BRL.Branch_Name,Othercharge,H.EXCHANGE_RATE,H.BillType,H.PayMode, " &
                  " isnull(H.DiscId,0) as DiscId,isnull(H.BillDisc,0) as BillDisc,H.Total_Amount_AED,H.Discount_Amount_AED,H.VAT_Amount_AED, " &
                  " H.Net_Amount_AED,isnull(H.Warehouse_Id,0) as Warehouse_Id,isnull(WR.Warehouse_Name,'') as Warehouse_Name, " &
                  " H.Total_Amount, H.ExciseAmt, H.PBType,H.Update_Bill_Amount,H.Update_Debit_Note_Amount,H.StateId,H.PlaceofSupply,H.StateCode,H.SGSTAmt,H.IGSTAmt,H.RoundOffId,H.RoundOff, H.RoundOffAmt,c.RegisterType,H.Round_off_status,Updated_In_Tally,C.IGSTApplicable,isnull(Total_FreightCharges,0) as Total_FreightCharges,isnull(H.LandingCost,0) as LandingCost " &
                  " from Elmevex_PurchaseBill_Hdr H  " &
                  " left outer join Elmevex_PurchaseBill_Dtl as pd on pd.PurId =h.Purid  " &
                  " left outer join ELMEVEX_Customer_Mst as CMM on H.DiscId = CMM.Customer_Id " &
                  " left outer join ELMEVEX_COMPANY_WAREHOUSE as WR on H.Warehouse_Id=WR.Warehouse_Id " &
                  " left outer join elmevex_Customer_Mst as C on Supplier_Id=C.Customer_Id  " &
                  " left outer join CurrencyMaster as CU on (H.CURRENCY_ID=CU.CurrencyId) " &
                  " left outer join Elmevex_Company_Branch as BRL on (BRL.Branch_Id=H.Branch_Id) " &
                  " Where 1=1 "

        HelpQry = HelpQry & StrCond

        Dim LocalELMEVEX_PurchaseBill As New ELMEVEX_PurchaseBillType
        With LocalELMEVEX_PurchaseBill
            Dim HlpForm As New frmHelp
            ' The dialog is shown only when PopulateControls returns True. HelpDT is read below in
            ' both cases.
            If HlpForm.PopulateControls(1, "Purchase Bill Help", 1, Trim(StrDefText), True) = True Then
                HlpForm.ShowDialog()
            End If

            Try
                ' Only row 0 is read. When HelpDT has no rows, no fields are assigned and Ret
                ' keeps the value it got from New. If HelpDT is Nothing, the Rows access throws
                ' and the Catch sets Ret to False.
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    ' Val parses the leading number of the value's text, and Trim converts the
                    ' value to a string first.
                    .PurId = Val(HelpDT.Rows(0)("PurId"))
                    .PurNo = Trim(HelpDT.Rows(0)("PurNo"))
                    .PurDate = Trim(HelpDT.Rows(0)("PurDate"))
                    .PurInvNo = Trim(HelpDT.Rows(0)("PurInvNo"))
                    .PurInvDate = Trim(HelpDT.Rows(0)("PurInvDate"))
                    .Supplier_Id = Val(HelpDT.Rows(0)("Supplier_Id"))
                    .Supplier_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                    ' The supplier name is read by position. In the select list, index 7 is
                    ' C.Customer_Name, so reordering that list changes what this line reads.
                    .Supplier_Name = Trim(HelpDT.Rows(0)(7))
                    ' Appending "" turns a DBNull into an empty string before Trim. Remarks,
                    ' RegisterType and IGSTApplicable get this guard. The other Trim calls depend
                    ' on the column holding a value, or on isnull in the query.
                    .Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                    .VatAmt = Val(HelpDT.Rows(0)("VatAmt"))
                    .CstAmt = Val(HelpDT.Rows(0)("CstAmt"))
                    .DiscAmt = Val(HelpDT.Rows(0)("DiscAmt"))
                    .NetAmt = Val(HelpDT.Rows(0)("NetAmt"))
                    ' The currency id is read by position because the query aliases it as
                    ' CurrencyId, not the Currency_Id named in StrColName(13). Index 13 is
                    ' H.CURRENCY_ID in the select list.
                    .CurrencyId = Val(HelpDT.Rows(0)(13))
                    .Currency = Trim(HelpDT.Rows(0)("Currency"))
                    .Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                    .Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                    .Othercharge = Val(HelpDT.Rows(0)("Othercharge"))
                    .EXCHANGE_RATE = Val(HelpDT.Rows(0)("EXCHANGE_RATE"))
                    .BillType = Trim(HelpDT.Rows(0)("BillType"))
                    .PayMode = Trim(HelpDT.Rows(0)("PayMode"))
                    .DiscId = Val(HelpDT.Rows(0)("DiscId"))
                    .BillDisc = Val(HelpDT.Rows(0)("BillDisc"))

                    ' These four values come from the header's _AED columns, which the query
                    ' selects as stored.
                    .Total_Amount_AED = Val(HelpDT.Rows(0)("Total_Amount_AED"))
                    .Discount_Amount_AED = Val(HelpDT.Rows(0)("Discount_Amount_AED"))
                    .VAT_Amount_AED = Val(HelpDT.Rows(0)("VAT_Amount_AED"))
                    .Net_Amount_AED = Val(HelpDT.Rows(0)("Net_Amount_AED"))


                    ' Warehouse name and id are never null here, since the query wraps both in
                    ' isnull.
                    .WarehouseName = Trim(HelpDT.Rows(0)("Warehouse_Name"))
                    .WarehouseID = Val(HelpDT.Rows(0)("Warehouse_Id"))
                    .Total_Amount = Val(HelpDT.Rows(0)("Total_Amount"))
                    .ExciseAmt = Val(HelpDT.Rows(0)("ExciseAmt"))
                    .PBType = Trim(HelpDT.Rows(0)("PBType"))
                    .Update_Bill_Amount = Val(HelpDT.Rows(0)("Update_Bill_Amount"))
                    .Update_Debit_Note_Amount = Val(HelpDT.Rows(0)("Update_Debit_Note_Amount"))
                    ' The outstanding balance is derived, not read: NetAmt minus the sum of the
                    ' bill and debit note amounts already updated. For example, 1000 - (600 + 150)
                    ' gives 250. A fully settled bill gives 0.
                    .Balance_Amount = (Val(HelpDT.Rows(0)("NetAmt")) - (Val(HelpDT.Rows(0)("Update_Bill_Amount")) + Val(HelpDT.Rows(0)("Update_Debit_Note_Amount"))))
                    .StateId = Val(HelpDT.Rows(0)("StateId"))
                    .PlaceofSupply = Trim(HelpDT.Rows(0)("PlaceofSupply"))
                    .StateCode = Trim(HelpDT.Rows(0)("StateCode"))
                    .SGSTAmt = Val(HelpDT.Rows(0)("SGSTAmt"))
                    .IGSTAmt = Val(HelpDT.Rows(0)("IGSTAmt"))
                    .RoundoffId = Val(HelpDT.Rows(0)("RoundOffId"))
                    .Roundoff = Trim(HelpDT.Rows(0)("RoundOff"))
                    .RoundoffAmt = Val(HelpDT.Rows(0)("RoundOffAmt"))

                    ' RegisterType and IGSTApplicable come from the supplier row joined as C. A
                    ' bill with no matching supplier yields nulls here, which the appended ""
                    ' guards.
                    .RegisterType = Trim(HelpDT.Rows(0)("RegisterType") & "")
                    .Roundoffstatus = Trim(HelpDT.Rows(0)("Round_off_status"))
                    .UpdatedinTally = Trim(HelpDT.Rows(0)("Updated_In_Tally"))
                    .IGSTApplicable = Trim(HelpDT.Rows(0)("IGSTApplicable") & "")
                    .Total_FreightCharges = Val(HelpDT.Rows(0)("Total_FreightCharges"))
                    .LandingCost = Val(HelpDT.Rows(0)("LandingCost"))
                End If
            Catch ex As Exception
                ' On any exception Ret becomes False. Fields assigned before the failing line keep
                ' their values in the returned object.
                .Ret = False
                ' The full exception text, including the stack trace, is shown to the user.
                MsgBox(ex.ToString)
            End Try
            ' Dispose sits after the Try block, so it runs on both the normal and the
            ' caught-exception path.
            HlpForm.Dispose()
        End With
        ' A new ELMEVEX_PurchaseBillType is always returned, never Nothing. Callers must check Ret
        ' rather than test for a null result.
        Return LocalELMEVEX_PurchaseBill

    End Function

End Class
End Namespace
