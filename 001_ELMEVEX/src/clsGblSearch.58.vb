' Two lookups, one for credit notes on customer returns and one for internal orders, go through
' the shared help form and return the picked row as a typed result. Each function first fills the
' class-level StrColName, StrColCap and StrColWidth arrays and HelpQry, then creates frmHelp. It
' shows the form as a modal dialog only when PopulateControls returns True, and disposes it. It
' then copies the first row of the class-level HelpDT into its result. Ret is set True when
' copying starts and set False if any read throws.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    Public Function ItemReturnCustomer(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ItemReturnCust
        ' Indexes 0 to 35 give 36 slots. At each index n, the name, caption and width arrays
        ' describe the nth column of HelpQry's select list, so a column added to the query needs
        ' an entry at the same index in all three arrays.
        ReDim StrColName(35), StrColCap(35), StrColWidth(35)
        StrColName(0) = "Return_Id"
        StrColName(1) = "Return_no"
        StrColName(2) = "Return_date"
        StrColName(3) = "Sales_id"
        StrColName(4) = "Sales_Bill_No"
        StrColName(5) = "Sales_Bill_Date"
        StrColName(6) = "company_id"
        StrColName(7) = "Branch_id"
        StrColName(8) = "Branch_Name"
        StrColName(9) = "Customer_id"
        StrColName(10) = "Customer_Name"
        StrColName(11) = "Warehouse_id"
        StrColName(12) = "Warehouse_Name"
        StrColName(13) = "CurrencyId"
        StrColName(14) = "Currency"
        StrColName(15) = "EXCHANGE_RATE"
        StrColName(16) = "VAT_Amount"
        StrColName(17) = "Total_Amount"
        StrColName(18) = "Discount_Amount"
        StrColName(19) = "Net_Amount"
        StrColName(20) = "Remarks"
        StrColName(21) = "DutyAmt"
        StrColName(22) = "StateCode"
        StrColName(23) = "RoundOff"
        StrColName(24) = "RoundOffAmt"
        StrColName(25) = "RoundOffId"
        StrColName(26) = "CN_Einvoice_Staus"
        StrColName(27) = "Updated_In_Tally"
        StrColName(28) = "Cancellation"
        StrColName(29) = "Round_off_status"
        StrColName(30) = "CNType"
        StrColName(31) = "IGSTApplicable"
        StrColName(32) = "RegisterType"
        StrColName(33) = "OnAccount"
        StrColName(34) = "Return_DiscAmt"
        StrColName(35) = "Return_Discid"
        ' Captions repeat the column names except at indexes 1, 2, 15 and 19.
        StrColCap(0) = "Return_Id"
        StrColCap(1) = "Credit Note No"
        StrColCap(2) = "Credit Note"
        StrColCap(3) = "Sales_id"
        StrColCap(4) = "Sales_Bill_No"
        StrColCap(5) = "Sales_Bill_Date"
        StrColCap(6) = "company_id"
        StrColCap(7) = "Branch_id"
        StrColCap(8) = "Branch_Name"
        StrColCap(9) = "Customer_id"
        StrColCap(10) = "Customer_Name"
        StrColCap(11) = "Warehouse_id"
        StrColCap(12) = "Warehouse_Name"
        StrColCap(13) = "CurrencyId"
        StrColCap(14) = "Currency"
        StrColCap(15) = "Exchange Rate"
        StrColCap(16) = "VAT_Amount"
        StrColCap(17) = "Total_Amount"
        StrColCap(18) = "Discount_Amount"
        StrColCap(19) = "Net Amount"
        StrColCap(20) = "Remarks"
        StrColCap(21) = "DutyAmt"
        StrColCap(22) = "StateCode"
        StrColCap(23) = "RoundOff"
        StrColCap(24) = "RoundOffAmt"
        StrColCap(25) = "RoundOffId"
        StrColCap(26) = "CN_Einvoice_Staus"
        StrColCap(27) = "Updated_In_Tally"
        StrColCap(28) = "Cancellation"
        StrColCap(29) = "Round_off_status"
        StrColCap(30) = "CNType"
        StrColCap(31) = "IGSTApplicable"
        StrColCap(32) = "RegisterType"
        StrColCap(33) = "OnAccount"
        StrColCap(34) = "Return_DiscAmt"
        StrColCap(35) = "Return_Discid"

        ' Only indexes 1, 2, 4, 10, 17 and 19 get a nonzero width. Every other column still gets a
        ' zero width, is still fetched, and is still copied into the result below.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 80
        StrColWidth(18) = 0
        StrColWidth(19) = 80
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
        ' Style 103 turns each date into dd/mm/yyyy text, so Return_date and Sales_Bill_Date reach
        ' the result as strings. Sales_Bill_No takes OSalesBillNo when CNType is 'NewRef', and
        ' otherwise takes Sales_Bill_No, or '' when that is null. The isnull wrappers return '' or
        ' 0 in place of NULL.
        HelpQry = "select Return_id,Return_no,convert(varchar(10),Return_date,103) as Return_date,isnull(Sales_id,0)as Sales_id,case when CNType='NewRef' then OSalesBillNo else isnull(Sales_Bill_No,'') end as Sales_Bill_No,isnull(convert(varchar(10),Sales_Bill_Date,103),'') as Sales_Bill_Date,ICH.company_id,ICH.Branch_id,Branch_Name,ICH.Customer_id,Customer_Name,ICH.Warehouse_id,Warehouse_Name,ICH.CurrencyId,isnull(CU.Currency,'') as Currency,ICH.EXCHANGE_RATE,  ICH.VAT_Amount,ICH.Total_Amount,ICH.Discount_Amount,ICH.Net_Amount,isnull(ICH.Remarks,'') as Remarks,ICH.DutyAmt,ICH.StateCode,ICH.RoundOff,ICH.RoundOffAmt,ICH.RoundOffId,CN_Einvoice_Staus,ich.Updated_In_Tally,ICH.Cancellation,ICH.Round_off_status,CNType,ICH.IGSTApplicable,cm.RegisterType,isnull(CM.OnAccount,0) as OnAccount,isnull(Return_DiscAmt,0) as Return_DiscAmt,isnull(Return_Discid,0) as Return_Discid "
        ' The left outer joins keep a credit note even when its sales bill, customer, branch,
        ' warehouse or currency row is missing; those columns then come back null. Because of
        ' "where 1=1", StrCond is appended as it stands and must begin with " and ".
        HelpQry = HelpQry & " from tbl_Item_return_customer_header as ICH left outer join ELMEVEX_Sales_Bill_Header as SBH on ICH.Sales_id = SBH.Sales_Bill_Id left outer join ELMEVEX_Customer_MST as CM  on ICH.Customer_id= CM.Customer_Id left outer join  ELMEVEX_COMPANY_BRANCH as BRL on ICH.Branch_id = BRL.Branch_Id left outer join ELMEVEX_COMPANY_WAREHOUSE as  CW on ICH.Warehouse_id = CW.Warehouse_Id left outer join CurrencyMaster as CU on ICH.CurrencyId = CU.CurrencyId where 1=1 "
        HelpQry = HelpQry & StrCond

        ItemReturnCustomer = Nothing
        Dim FrmObj As New frmHelp
        ' The form is disposed whether or not it was shown, and only afterwards is HelpDT read.
        If FrmObj.PopulateControls(1, "  Credit Note Help", 1, StrDefText, True) = True Then FrmObj.ShowDialog()
        FrmObj.Dispose()
        Try
            ' Rows.Count acts as a Boolean here. With zero rows, nothing is copied and the result
            ' is returned as it was left when set to Nothing. With several rows, only row 0 is
            ' used.
            If HelpDT.Rows.Count Then
                With ItemReturnCustomer
                    ' Ret is set before any field is read. If a later read throws, the Catch
                    ' sets it back to False.
                    .Ret = True
                    ' Val keeps only a leading number: "105" gives 105, "105A" gives 105, and text
                    ' with no leading digit gives 0. Return_no and Sales_Bill_No go through Val
                    ' too, so a text bill number keeps only its leading digits.
                    .Return_id = Val(HelpDT.Rows(0).Item("Return_id"))
                    .Return_no = Val(HelpDT.Rows(0).Item("Return_no"))
                    .Return_date = Trim(HelpDT.Rows(0).Item("Return_date"))
                    .Sales_Bill_Date = Trim(HelpDT.Rows(0).Item("Sales_Bill_Date"))
                    .company_id = Val(HelpDT.Rows(0).Item("company_id"))
                    .Branch_id = Val(HelpDT.Rows(0).Item("Branch_id"))
                    ' Calling ToString turns a null from a left join into "". Trim on a raw item
                    ' such as Customer_Name cannot convert a null, so it throws into the Catch.
                    .Branch_Name = Trim(HelpDT.Rows(0).Item("Branch_Name").ToString)
                    .Customer_id = Val(HelpDT.Rows(0).Item("Customer_id"))
                    .Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                    .company_id = Val(HelpDT.Rows(0).Item("company_id"))
                    .Warehouse_id = Val(HelpDT.Rows(0).Item("Warehouse_id"))
                    .Warehouse_Name = Trim(HelpDT.Rows(0).Item("Warehouse_Name").ToString)
                    .CurrencyId = Val(HelpDT.Rows(0).Item("CurrencyId"))
                    .Currency = Trim(HelpDT.Rows(0).Item("Currency"))
                    .EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))
                    .VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_Amount"))
                    .Total_Amount = Val(HelpDT.Rows(0).Item("Total_Amount"))
                    .Discount_Amount = Val(HelpDT.Rows(0).Item("Discount_Amount"))
                    .Net_Amount = Val(HelpDT.Rows(0).Item("Net_Amount"))
                    .Sales_id = Val(HelpDT.Rows(0).Item("Sales_id"))
                    .Sales_Bill_No = Val(HelpDT.Rows(0).Item("Sales_Bill_No"))
                    .Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                    .DutyAmt = Val(HelpDT.Rows(0).Item("DutyAmt"))
                    .StateCode = Trim(HelpDT.Rows(0).Item("StateCode"))
                    .RoundOff = Trim(HelpDT.Rows(0).Item("RoundOff"))
                    .RoundOffAmt = Val(HelpDT.Rows(0).Item("RoundOffAmt"))
                    .RoundOffId = Val(HelpDT.Rows(0).Item("RoundOffId"))
                    .CN_Einvoice_Staus = Trim(HelpDT.Rows(0).Item("CN_Einvoice_Staus"))
                    .Updated_In_Tally = Trim(HelpDT.Rows(0).Item("Updated_In_Tally"))
                    .Cancellation = Trim(HelpDT.Rows(0).Item("Cancellation"))
                    .Round_off_status = Trim(HelpDT.Rows(0).Item("Round_off_status"))
                    .CNType = Trim(HelpDT.Rows(0).Item("CNType"))
                    .IGSTApplicable = Trim(HelpDT.Rows(0).Item("IGSTApplicable"))
                    .RegisterType = Trim(HelpDT.Rows(0).Item("RegisterType").ToString)
                    .OnAccount = Val(HelpDT.Rows(0).Item("OnAccount"))
                    .Return_DiscAmt = Val(HelpDT.Rows(0).Item("Return_DiscAmt"))
                    .Return_Discid = Val(HelpDT.Rows(0).Item("Return_Discid"))
                End With
            End If
        Catch ex As Exception
            ' Fields copied before the failure stay in the result, Ret becomes False, and the full
            ' exception text is shown.
            ItemReturnCustomer.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' The three flags only add filters to the query. blnChkBuyerLog also controls the form's log
    ''' label.
    ''' </summary>
    Public Function IPONOHelpOnly(ByVal strDefText As String, Optional ByVal strCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As IPOsOnly
        ' Indexes 0 to 23 give 24 slots, one for each selected column, in the same order as the
        ' query.
        ReDim StrColName(23), StrColCap(23), StrColWidth(23)
        StrColName(0) = "M.IPONO" : StrColName(1) = "JWPNO" : StrColName(2) = "OurRefNo" : StrColName(3) = "IPODt"
        StrColName(4) = "PckDt" : StrColName(5) = "StyleNo" : StrColName(6) = "Fabric" : StrColName(7) = "Garment" : StrColName(8) = "Season"
        StrColName(9) = "B.Buyer" : StrColName(10) = "B.BuyerId" : StrColName(11) = "TotalQty" : StrColName(12) = "CompanyId" : StrColName(13) = "Company" : StrColName(14) = "GarmentID" : StrColName(15) = "SeasonID" : StrColName(16) = "Q.F_SampleNo" : StrColName(17) = "Q.SampleSNo" : StrColName(18) = "Q.CostNo" : StrColName(19) = "Q.CostsNo" : StrColName(20) = "BuyerOrderNos" : StrColName(21) = "OrderType" : StrColName(22) = "DivId" : StrColName(23) = "Division"
        StrColCap(0) = "Ipo No" : StrColCap(1) = "JWP No" : StrColCap(2) = "OurRef. No" : StrColCap(3) = "Ipo Date"
        StrColCap(4) = "Pack Recd Dt" : StrColCap(5) = "style" : StrColCap(6) = "Fabric" : StrColCap(7) = "Garment" : StrColCap(8) = "Season"
        StrColCap(9) = "Buyer" : StrColCap(10) = "BuyId" : StrColCap(11) = "TotalQty" : StrColCap(12) = "CompanyId" : StrColCap(13) = "Company" : StrColCap(14) = "GarmentID" : StrColCap(15) = "SeasonID" : StrColCap(16) = "F_SampleNo" : StrColCap(17) = "SampleNo" : StrColCap(18) = "CostNo" : StrColCap(19) = "CostNo" : StrColCap(20) = "OrderNos" : StrColCap(21) = "OrderType" : StrColCap(22) = "Department Id" : StrColCap(23) = "Department"
        ' Most columns get a width of 100, Buyer gets 180, and the id-style columns get 0.
        ' SampleNo, the second CostNo and Department are the exceptions among the later columns.
        StrColWidth(0) = 80 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 100
        StrColWidth(4) = 100 : StrColWidth(5) = 100 : StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 100
        StrColWidth(9) = 180 : StrColWidth(10) = 0 : StrColWidth(11) = 100
        StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 80 : StrColWidth(18) = 0 : StrColWidth(19) = 80 : StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 100
        ' The comma joins are inner joins, so an order missing its garment, season, buyer,
        ' company, detail or qryBookedOrderHeader row is left out. No tblOrderDtl column is
        ' selected, so an order with three detail lines yields three identical rows, and Distinct
        ' folds them into one.
        HelpQry = " Select Distinct M.IPONO,M.JWPNo,M.OurRefNo,convert(char(10),M.IPODt,103) as IpoDt,Convert(char(10),M.PckDt,103) as PckDt, " & _
                  " M.StyleNo,M.Fabric,G.Garment,S.Season,B.Buyer,M.BuyerId,M.TotalQty,C.CompanyId,C.Company, " & _
                  " M.F_GarmentId as GarmentID,M.F_Seasonid as SeasonID,Q.F_SampleNo,Q.SampleSNo,Q.CostNo,Q.CostsNo,M.BuyerOrderNos,M.OrderType,Q.DivId,Q.Division  " & _
                  " From  tblOrderHdr M,tblBuyerMst B,tblcompanymst C,tblGarmentMst as G,tblSeasonMst as S, " & _
                  " tblOrderDtl as O,qryBookedOrderHeader Q Where M.Ipono=O.Ipono and M.F_GarmentId=G.GarmentId and  " & _
                  " M.F_Seasonid=S.Seasonid and M.BuyerId=B.BuyerId and M.CompanyId = C.CompanyId And  " & _
                  " Q.Ipono=O.Ipono And Q.Ipono=M.IPono "
        ' These filters apply to detail lines. An order with one open line and two cancelled lines
        ' still appears under blnWithCancel.
        If blnWithCancel = True Then HelpQry = HelpQry & " And O.Cancelled ='N'"
        If blnWithClose = True Then HelpQry = HelpQry & " And O.Closed ='N'"
        ' strCond is added only when it is not blank after trimming, and it must begin with "And".
        ' It is placed before the ORDER BY clause, so it cannot carry an ordering of its own.
        If Len(Trim(strCond)) > 0 Then HelpQry = HelpQry & strCond
        If blnChkBuyerLog = True Then

            ' strBuyerIds is placed straight after "in", so it must already be a parenthesised
            ' list. The UserId filter is added only when blnChkBuyerLog and gblUserDet.blnBuyerlog
            ' are both True.
            HelpQry = HelpQry & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                HelpQry = HelpQry & " And M.UserId =" & Val(gblUserDet.intUserId)
            End If

        End If
        ' The highest IPONO is listed first.
        HelpQry = HelpQry & " Order by M.IPONO Desc"
        IPONOHelpOnly = Nothing
        Dim FrmObj As New frmHelp
        ' The label text changes only when blnBuyerlog is set; otherwise the label is shown with
        ' whatever text it already holds.
        If blnChkBuyerLog = True Then
            FrmObj.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then FrmObj.lblLog.Text = "Buyer+User Loged Help"
        Else
            FrmObj.lblLog.Visible = False
        End If
        If FrmObj.PopulateControls(0, "IPONO Help", 1, strDefText, True) = True Then FrmObj.ShowDialog()
        FrmObj.Dispose()
        Try
            If HelpDT.Rows.Count Then
                With IPONOHelpOnly
                    .Ret = True
                    ' The positional reads at 0, 1, 2, 9, 10 and 16 to 19 depend on HelpDT keeping
                    ' the select-list order. Moving a column in the query shifts them onto the
                    ' wrong field, while the reads by name still find their column.
                    .IPONO = Val(HelpDT.Rows(0).Item(0))
                    .JWPNo = Trim(HelpDT.Rows(0).Item(1))
                    .OurRefNo = Trim(HelpDT.Rows(0).Item(2))
                    ' IpoDt is dd/mm/yyyy text and is parsed with that exact pattern, whatever
                    ' the current culture's date order.
                    .IPODate = DateTime.ParseExact(Trim(HelpDT.Rows(0).Item("IpoDt")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                    .StyleNo = Trim(HelpDT.Rows(0).Item("StyleNo"))
                    .Fabric = Trim(HelpDT.Rows(0).Item("Fabric").ToString)
                    ' GarmentID, SeasonID, BuyerId, Company and CompanyID are assigned as raw
                    ' items with no Val or Trim. Each is converted implicitly to its field's type
                    ' when assigned.
                    .GarmentID = HelpDT.Rows(0).Item("GarmentID")
                    .Garment = Trim(HelpDT.Rows(0).Item("Garment"))
                    .SeasonID = HelpDT.Rows(0).Item("SeasonID")
                    .Season = Trim(HelpDT.Rows(0).Item("Season"))
                    .Buyer = Trim(HelpDT.Rows(0).Item(9))
                    .BuyerId = HelpDT.Rows(0).Item(10)
                    .Company = HelpDT.Rows(0).Item("Company")
                    .CompanyID = HelpDT.Rows(0).Item("CompanyId")
                    .TotalQty = Val(HelpDT.Rows(0).Item("TotalQty"))
                    .SampleNo = Val(HelpDT.Rows(0).Item(16))
                    .SamplesNo = Val(HelpDT.Rows(0).Item(17))
                    .CostNo = Val(HelpDT.Rows(0).Item(18))
                    .CostSno = Val(HelpDT.Rows(0).Item(19))
                    .OrderNos = Trim(HelpDT.Rows(0).Item("BuyerOrderNos").ToString)
                    .OrderType = Trim(HelpDT.Rows(0).Item("OrderType"))
                    .DeptId = Val(HelpDT.Rows(0).Item("DivId"))
                    .Department = Trim(HelpDT.Rows(0).Item("Division"))
                End With
            End If
        Catch ex As Exception
            ' Only the exception's message is shown here, where the credit-note lookup shows the
            ' full exception text.
            IPONOHelpOnly.Ret = False
            MsgBox(ex.Message)
        End Try
    End Function

End Class
End Namespace
