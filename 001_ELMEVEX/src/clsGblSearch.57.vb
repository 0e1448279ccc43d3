' Opens a debit note (material return) picker and copies the header row the user picks into a
' return record. MartialRetSearchHead fills three parallel column arrays and builds the SQL in
' HelpQry from the material return header, joined to the purchase bill, customer, warehouse,
' currency and branch tables. It then opens frmHelp. When the dialog closes, the first row of
' HelpDT is copied field by field into the result, and an error during that copy sets Ret to
' False. The arrays, HelpQry and HelpDT are declared outside this method, so they are set before
' the form opens and read only after it closes.
Imports ELMEVEX.Support
Imports ELMEVEX.ClsGeneral
Imports System.Math
Imports ELMEVEX.BL
Imports ELMEVEX.DB
Imports System.Data.SqlClient
Imports System.Web
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText goes unchanged to PopulateControls as its fourth argument. StrCond is appended
    ''' straight after the query's "Where 1=1". With both left empty, every material return header
    ''' is listed.
    ''' </summary>
    Public Function MartialRetSearchHead(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MatrialReturnGridSearch
        ' ReDim 37 gives slots 0 to 37, and only 0 to 36 are filled, so slot 37 stays Nothing. The
        ' same index in all three arrays describes one column, in the same order as the SELECT
        ' list in HelpQry.
        ReDim StrColName(37)
        ReDim StrColCap(37)
        ReDim StrColWidth(37)

        ' Each name matches a column name or alias in HelpQry. Renaming one here without changing
        ' the query, or the reverse, puts the two out of step.
        StrColName(0) = "Return_Id"
        StrColName(1) = "Mr_No"
        StrColName(2) = "Mr_Date"
        StrColName(3) = "Customer_Name"
        StrColName(4) = "PurNo"
        StrColName(5) = "PurDate"
        StrColName(6) = "Branch_Id"
        StrColName(7) = "Branch_Name"
        StrColName(8) = "Supp_Id"
        StrColName(9) = "PurId"
        StrColName(10) = "Remarks"
        StrColName(11) = "Company_Id"
        StrColName(12) = "WareHouse_Name"
        StrColName(13) = "WareHouse_Id"
        StrColName(14) = "CurrencyId"
        StrColName(15) = "Currency"
        StrColName(16) = "EXCHANGE_RATE"
        StrColName(17) = "VAT_Amount"
        StrColName(18) = "Total_Amount"
        StrColName(19) = "Discount_Amount"
        StrColName(20) = "Net_Amount"
        StrColName(21) = "ExciseAmt"
        StrColName(22) = "PBType"
        StrColName(23) = "RoundOff"
        StrColName(24) = "RoundOffAmt"
        StrColName(25) = "RoundOffId"
        StrColName(26) = "Updated_In_Tally"
        StrColName(27) = "Round_off_status"
        StrColName(28) = "IGSTApplicable"
        StrColName(29) = "DNType"
        StrColName(30) = "RegisterType"
        StrColName(31) = "StateCode"
        StrColName(32) = "PurInvNo"
        StrColName(33) = "PurInvDate"
        StrColName(34) = "OnAccount"
        StrColName(35) = "MaterialReturn_DiscAmt"
        StrColName(36) = "MaterialReturn_Discid"

        ' Captions are the display text for each column. Most simply repeat the column name, and
        ' only a few are reworded.
        StrColCap(0) = "Return_Id"
        StrColCap(1) = "Debit Note No"
        StrColCap(2) = "Debit Note Date"
        StrColCap(3) = "Suppiler Name"
        StrColCap(4) = "PurNO"
        StrColCap(5) = "PutDate"
        StrColCap(6) = "Branch_Id"
        StrColCap(7) = "Branch_Name"
        StrColCap(8) = "Supp_Id"
        StrColCap(9) = "PurId"
        StrColCap(10) = "Remarks"
        StrColCap(11) = "Company_Id"
        StrColCap(12) = "Warehouse Name"
        StrColCap(13) = "Warehouse Id"
        StrColCap(14) = "CurrencyId"
        StrColCap(15) = "Currency"
        StrColCap(16) = "Exchange Rate"
        StrColCap(17) = "VAT_Amount"
        StrColCap(18) = "Total_Amount"
        StrColCap(19) = "Discount_Amount"
        StrColCap(20) = "Net Amount"
        StrColCap(21) = "ExciseAmt"
        StrColCap(22) = "PBType"
        StrColCap(23) = "RoundOff"
        StrColCap(24) = "RoundOffAmt"
        StrColCap(25) = "RoundOffId"
        StrColCap(26) = "Updated_In_Tally"
        StrColCap(27) = "Round_off_status"
        StrColCap(28) = "IGSTApplicable"
        StrColCap(29) = "DNType"
        StrColCap(30) = "RegisterType"
        StrColCap(31) = "StateCode"
        StrColCap(32) = "PurInvNo"
        StrColCap(33) = "PurInvDate"
        StrColCap(34) = "OnAccount"
        StrColCap(35) = "MaterialReturn_DiscAmt"
        StrColCap(36) = "MaterialReturn_Discid"

        ' Only Mr_No, Mr_Date, Customer_Name, PurNo, PurDate, Total_Amount and Net_Amount get a
        ' nonzero width. Every other column is still selected so it can be copied into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 90
        StrColWidth(3) = 250
        StrColWidth(4) = 70
        StrColWidth(5) = 80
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
        StrColWidth(17) = 0
        StrColWidth(18) = 80
        StrColWidth(19) = 0
        StrColWidth(20) = 80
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
        ' Convert style 103 renders dates as dd/mm/yyyy. PurNo takes OPurNo when DNType is
        ' 'NewRef', so such a row shows OPurNo; any other row shows PurNo, or an empty string when
        ' PurNo is null. The isnull defaults keep nulls out of several columns that are later read
        ' with a bare Trim. All joins are left outer, so a header with no matching purchase bill,
        ' supplier, warehouse, currency or branch is still listed.
        HelpQry = "Select  MH.Return_Id,MH.Mr_No,Convert(varchar(10),MH.Mr_Date,103) as Mr_Date,SM.Customer_Name,case when DNType='NewRef' then OPurNo else isnull(PurNo,'') end as PurNo,convert(varchar(10),MH.Mr_Date,103) as PurDate,MH.Branch_Id,BRL.Branch_Name,MH.Supp_Id,MH.PurId,MH.Remarks,MH.Company_Id,isnull(CM.WareHouse_Name,'') as WareHouse_Name,isnull(MH.WareHouse_Id,0) as WareHouse_Id,  MH.CurrencyId,isnull(Currency,'') as Currency,MH.EXCHANGE_RATE,MH.VAT_Amount,MH.Total_Amount,MH.Discount_Amount,MH.Net_Amount,mh.ExciseAmt,mh.PBType,MH.RoundOff,MH.RoundOffAmt,MH.RoundOffId,MH.Updated_In_Tally AS Updated_In_Tally,MH.Round_off_status,IGSTApplicable,DNType,SM.RegisterType,MH.StateCode,isnull(PurInvNo,'') PurInvNo ,isnull(Convert(varchar(10),PurInvDate,103),'') as PurInvDate, isnull(SM.OnAccount,0) as OnAccount,isnull(MaterialReturn_DiscAmt,0) as MaterialReturn_DiscAmt,isnull(MaterialReturn_Discid,0) as MaterialReturn_Discid  from ELMEVEX_MaterialReturn_Header as MH left outer join elmevex_PurchaseBill_hdr as PRH on PRH.PurId=MH.PurId left outer join ELMEVEX_Customer_MST as SM on MH.Supp_Id = SM.Customer_Id    left outer join ELMEVEX_COMPANY_WAREHOUSE CM on  CM.WareHouse_Id=MH.WareHouse_Id left outer join currencymaster as CU on MH.CurrencyId = CU.CurrencyId  Left outer join ELMEVEX_COMPANY_BRANCH As BRL  On MH.Branch_Id=BRL.Branch_Id   Where 1=1  "
        ' StrCond is inserted as raw SQL, so it must begin with a space and a connector. For
        ' example, " and MH.Company_Id=1" gives "Where 1=1  and MH.Company_Id=1".
        HelpQry = HelpQry & StrCond
        ' The ORDER BY is added after StrCond, so StrCond must not contain its own ORDER BY.
        HelpQry = HelpQry & " Order by mh.Mr_No desc"
        Dim frmHelp As frmHelp
        frmHelp = New frmHelp
        ' The dialog opens only when PopulateControls returns True. Dispose runs in either case,
        ' and HelpDT is read only after it.
        If frmHelp.PopulateControls(1, " Debit Note Help", 1, StrDefText, True) = True Then frmHelp.ShowDialog()
        frmHelp.Dispose()
        Try
            ' Only row 0 of HelpDT is used. With zero rows, none of the result fields are set
            ' here.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before any field is read. If a later read throws, the Catch sets it
                ' back to False.
                MartialRetSearchHead.Ret = True
                ' Fields read with & "" turn a database null into an empty string before Trim. A
                ' null that reaches a bare Trim raises an exception, which the Catch handles.
                MartialRetSearchHead.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                MartialRetSearchHead.Branch_Name = Trim(HelpDT.Rows(0).Item("Branch_Name") & "")
                MartialRetSearchHead.Supplier_Id = Trim(HelpDT.Rows(0).Item("Supp_Id"))

                ' Columns 2, 3, 4, 5, 32 and 33 are read by position, not by name. Reordering the
                ' SELECT list shifts them onto other columns without any error.
                MartialRetSearchHead.Customer_Name = Trim(HelpDT.Rows(0).Item(3) & "")
                MartialRetSearchHead.Mr_No = Trim(HelpDT.Rows(0).Item("Mr_No"))
                MartialRetSearchHead.Mr_Date = Trim(HelpDT.Rows(0).Item(2))

                MartialRetSearchHead.GRN_Id = Val(HelpDT.Rows(0).Item("PurId"))
                MartialRetSearchHead.GRN_Date = Trim(HelpDT.Rows(0).Item(5))
                MartialRetSearchHead.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                MartialRetSearchHead.Company_Id = Trim(HelpDT.Rows(0).Item("Company_Id"))
                MartialRetSearchHead.PO_Receipt_No = Trim(HelpDT.Rows(0).Item(4))

                MartialRetSearchHead.Return_Id = Val(HelpDT.Rows(0).Item("Return_Id"))
                MartialRetSearchHead.WareHouse = Trim(HelpDT.Rows(0).Item("WareHouse_Name"))
                MartialRetSearchHead.WareHouse_Id = Val(HelpDT.Rows(0).Item("WareHouse_Id"))
                MartialRetSearchHead.CurrencyId = Val(HelpDT.Rows(0).Item("CurrencyId"))
                MartialRetSearchHead.Currency = Trim(HelpDT.Rows(0).Item("Currency"))
                MartialRetSearchHead.EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))
                MartialRetSearchHead.VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_Amount"))
                MartialRetSearchHead.Total_Amount = Val(HelpDT.Rows(0).Item("Total_Amount"))
                MartialRetSearchHead.Discount_Amount = Val(HelpDT.Rows(0).Item("Discount_Amount"))
                MartialRetSearchHead.Net_Amount = Val(HelpDT.Rows(0).Item("Net_Amount"))
                MartialRetSearchHead.ExciseAmt = Val(HelpDT.Rows(0).Item("ExciseAmt"))
                MartialRetSearchHead.PBType = Val(HelpDT.Rows(0).Item("PBType"))

                MartialRetSearchHead.RoundOff = Trim(HelpDT.Rows(0).Item("RoundOff"))
                MartialRetSearchHead.RoundOffAmt = Val(HelpDT.Rows(0).Item("RoundOffAmt"))
                MartialRetSearchHead.RoundoffId = Val(HelpDT.Rows(0).Item("RoundOffId"))
                MartialRetSearchHead.Updated_In_Tally = Trim(HelpDT.Rows(0).Item("Updated_In_Tally"))
                MartialRetSearchHead.Round_off_status = Trim(HelpDT.Rows(0).Item("Round_off_status"))
                MartialRetSearchHead.IGSTApplicable = Trim(HelpDT.Rows(0).Item("IGSTApplicable"))
                MartialRetSearchHead.DNType = Trim(HelpDT.Rows(0).Item("DNType"))
                MartialRetSearchHead.RegisterType = Trim(HelpDT.Rows(0).Item("RegisterType") & "")
                MartialRetSearchHead.StateCode = Trim(HelpDT.Rows(0).Item("StateCode"))

                ' Val keeps only a leading number, so a PurInvNo of "45/A" becomes 45 and "A45"
                ' becomes 0. The empty string that isnull gives for a null also becomes 0.
                MartialRetSearchHead.PurInvNo = Val(HelpDT.Rows(0).Item(32))
                MartialRetSearchHead.PurInvDate = Trim(HelpDT.Rows(0).Item(33))
                MartialRetSearchHead.OnAccount = Val(HelpDT.Rows(0).Item("OnAccount"))
                MartialRetSearchHead.MaterialReturn_DiscAmt = Val(HelpDT.Rows(0).Item("MaterialReturn_DiscAmt"))
                MartialRetSearchHead.MaterialReturn_Discid = Val(HelpDT.Rows(0).Item("MaterialReturn_Discid"))

            End If
        Catch ex As Exception
            MartialRetSearchHead.Ret = False
            ' An exception shows its full text to the user and is not rethrown.
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
