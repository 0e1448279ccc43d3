' Opens the quotation lookup dialog and returns the chosen row as a typed record. Each function
' fills the column name, caption and width arrays, sets HelpQry, opens frmHelp, and after it
' closes reads row 0 of HelpDT into its return value. The full lookup first rebuilds a table named
' from gblUserId through the web service and points HelpQry at it. The header lookup queries the
' header table directly. Both pass StrDefText, trimmed, to PopulateControls and let the caller add
' SQL through StrCond.
Namespace ELMEVEX
Partial Public Class clsGblSearch

	''' <summary>
	''' Returns the picked quotation with its header, customer, branch, bank, CRM and contact fields
	''' plus Ret. StrCond is pasted into the WHERE clause right after the branch join and directly
	''' before Order by, with no space added. A non-empty condition should therefore start with AND
	''' and end in a space, e.g. " and qh.customer_id=12 ".
	''' </summary>
	Public Function ELMEVEX_QuotationHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_QuotationType
		ReDim StrColName(45)
		ReDim StrColCap(45)
		ReDim StrColWidth(45)
		' The three arrays are parallel by index: entry n of name, caption and width describes the
		' same column. Their positions match the order of the columns the SELECT below writes into
		' the table, even where a name differs, as at 32, where the query alias is cusbranchname.
		StrColName(0) = "Quotation_Id"
		StrColName(1) = "Quotation_No"
		StrColName(2) = "Quotation_Date"
		StrColName(3) = "Customer_Id"
		StrColName(4) = "Customer_Code"
		StrColName(5) = "Customer_Name"
		StrColName(6) = "Branch_Id"
		StrColName(7) = "RefNo"
		StrColName(8) = "Remarks"
		StrColName(9) = "Payment"
		StrColName(10) = "Delivery"
		StrColName(11) = "Tax"
		StrColName(12) = "TotalAmount"
		StrColName(13) = "VatAmount"
		StrColName(14) = "NetAmount"
		StrColName(15) = "CurrencyId"
		StrColName(16) = "Currency"
		StrColName(17) = "Branch_Name"
		StrColName(18) = "User_Name"
		StrColName(19) = "User_Id"
		StrColName(20) = "EXCHANGE_RATE"
		StrColName(21) = "Approve"
		StrColName(22) = "ApproveDate"
		StrColName(23) = "Approve_By"
		StrColName(24) = "Bank_Id"
		StrColName(25) = "Bank_Name"
		StrColName(26) = "OtherChargers"
		StrColName(27) = "OtherChargersAED"
		StrColName(28) = "ExciseAmt"
		StrColName(29) = "Discount_Amount"
		StrColName(30) = "QuoType"
		StrColName(31) = "CBranch_Id"
		StrColName(32) = "TBM.Branch_Name"
		StrColName(33) = "department"
		StrColName(34) = "CRMquoId"
		StrColName(35) = "CRMQUOTATION_NO"
		StrColName(36) = "RoundOff"
		StrColName(37) = "RoundOffAmt"
		StrColName(38) = "ContactPerson"
		StrColName(39) = "ContactNo"
		StrColName(40) = "ComContactPerson"
		StrColName(41) = "comContactNo"
		StrColName(42) = "BillDisc"
		StrColName(43) = "igstapplicable"
		StrColName(44) = "RegisterType"

		StrColCap(0) = "Quotation_Id"
		StrColCap(1) = "Quotation_No"
		StrColCap(2) = "Quotation_Date"
		StrColCap(3) = "Customer_Id"
		StrColCap(4) = "Customer_Code"
		StrColCap(5) = "Customer_Name"
		StrColCap(6) = "Branch_Id"
		StrColCap(7) = "RefNo"
		StrColCap(8) = "Remarks"
		StrColCap(9) = "Payment"
		StrColCap(10) = "Delivery"
		StrColCap(11) = "Tax"
		StrColCap(12) = "TotalAmount"
		StrColCap(13) = "VatAmount"
		StrColCap(14) = "NetAmount"
		StrColCap(15) = "CurrencyId"
		StrColCap(16) = "Currency"
		StrColCap(17) = "Branch_Name"
		StrColCap(18) = "User_Name"
		StrColCap(19) = "User_Id"
		StrColCap(20) = "EXCHANGE_RATE"
		StrColCap(21) = "Approve"
		StrColCap(22) = "ApproveDate"
		StrColCap(23) = "Approve_By"
		StrColCap(24) = "Bank_Id"
		StrColCap(25) = "Bank_Name"
		StrColCap(26) = "OtherChargers"
		StrColCap(27) = "OtherChargersAED"
		StrColCap(28) = "ExciseAmt"
		StrColCap(29) = "Discount_Amount"
		StrColCap(30) = "QuoType"
		StrColCap(31) = "CBranch_Id"
		StrColCap(32) = "TBM.Branch_Name"
		StrColCap(33) = "department"
		StrColCap(34) = "CRMQuoId"
		StrColCap(35) = "CRMQUOTATION_NO"
		StrColCap(36) = "RoundOff"
		StrColCap(37) = "RoundOffAmt"
		StrColCap(38) = "ContactPerson"
		StrColCap(39) = "ContactNo"
		StrColCap(40) = "ComContactPerson"
		StrColCap(41) = "ComContactNo"
		StrColCap(42) = "BillDisc"
		StrColCap(43) = "igstapplicable"
		StrColCap(44) = "RegisterType"


		' Only Quotation_No (100), Quotation_Date (80), Customer_Name (250) and RefNo (80) get a
		' non-zero width. Every other column is set to 0.
		StrColWidth(0) = 0
		StrColWidth(1) = 100
		StrColWidth(2) = 80
		StrColWidth(3) = 0
		StrColWidth(4) = 0
		StrColWidth(5) = 250
		StrColWidth(6) = 0
		StrColWidth(7) = 80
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
		StrColWidth(25) = 0
		StrColWidth(26) = 0
		StrColWidth(27) = 0
		StrColWidth(28) = 0
		StrColWidth(29) = 0
		StrColWidth(29) = 0
		StrColWidth(30) = 0
		StrColWidth(31) = 0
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


		Dim objWRp As New WovenServ.WovenService

		' The batch drops and recreates a table named from gblUserId, e.g. user 7 gives
		' Tempquotationhelp7, so each user works on a separate copy and a rerun replaces the last
		' one. The sysObjects check comes first because SELECT INTO fails if the table exists. The
		' comma joins plus qh.customer_id=cm.customer_id in the WHERE act as inner joins, so a
		' quotation lacking a branch, currency or customer row is left out. Distinct collapses the
		' extra rows that the customer log join can add.
		objWRp.ExecuteQuery(" " & _
					" IF EXISTS   (SELECT name FROM sysObjects  WHERE name = 'Tempquotationhelp" & gblUserId & "') " & _
					"begin " & _
					" Drop table Tempquotationhelp" & gblUserId & " " & _
					"end " & _
					"select distinct qh.quotation_id as quotation_id,qh.quotation_no as quotation_no,convert(char(10),qh.quotation_date,103) as quotation_date," & _
						"qh.customer_id as customer_id,cm.customer_code as customer_code, cm.customer_name as customer_name,brl.branch_id as branch_id," & _
						"refno,qh.remarks as remarks,payment,delivery,tax,totalamount,vatamount,netamount,qh.currencyid as currencyid," & _
						"currency,brl.branch_name as branch_name,isnull(tum.user_name,'') as user_name,isnull(tum.user_id,'') as user_id,qh.exchange_rate as exchange_rate, " & _
						"qh.approve, convert(varchar(10),qh.approvedate,103) as approvedate,qh.approve_by,qh.bank_id as bank_id,isnull(bm.customer_name,'') as bank_name," & _
						"otherchargers,otherchargersaed,exciseamt,discount_amount,quotype,isnull(tbm.branch_id,0) as Cbranch_id ,isnull(tbm.branch_name,'') as cusbranchname,qh.department,isnull(crmquoid,0) as crmquoid ," & _
						"isnull(cq.quotation_no,0) as crmquotation_no, qh.roundoff as roundoff,isnull(roundoffamt,0) as roundoffamt, " & _
						"contactperson,contactno,comcontactperson,comcontactno,isnull(billdisc,0)  as billdisc,qh.igstapplicable,isnull(cm.RegisterType,'') as RegisterType into Tempquotationhelp" & gblUserId & " " & _
					"from elmevex_quotation_header as qh  left outer join elmevex_user_mst as tum on (qh.salesman_id=tum.user_id)  left outer join elmevex_customer_mst as bm on (qh.bank_id=bm.customer_id ) left outer join tbl_customerlog_dtl as cl on(qh.customer_id =cl.customer_id) left outer join elmevex_branch_mst as tbm on (tbm.branch_id = qh.cusbranchid) left outer join elmevex_user_mst as um on cl.userid = um.user_id   left outer join elmevex_customer_mst as cm on (cm.customer_id = qh.customer_id) left outer join elmevex_crm_quotation_header as cq on (qh.crmquoid = cq.quotation_id) " & _
						" ,elmevex_company_branch as brl, " & _
						" currencymaster as cu  where  qh.customer_id=cm.customer_id " & _
						" and qh.currencyid=cu.currencyid and qh.branch_id=brl.branch_id " & StrCond & _
					 "Order by qh.Quotation_Id Desc")

		' HelpQry is set only after the table is built, so the dialog selects exactly the rows and
		' columns that batch produced.
		HelpQry = "Select * from Tempquotationhelp" & gblUserId
		Dim objFrh As New frmHelp
		' ShowDialog runs only when PopulateControls returns True. Either way the form is
		' disposed, and the result is then read from HelpDT rather than from the form.
		If objFrh.PopulateControls(1, "Quotation Help", 1, Trim(StrDefText), True) = True Then objFrh.ShowDialog()
		objFrh.Dispose()
		Try
			' An empty HelpDT means no row was taken, and nothing is assigned to the result. Only
			' row 0 is read.
			If HelpDT.Rows.Count <> 0 Then
				ELMEVEX_QuotationHelp.Ret = True
				' Val takes the leading number of the value's text, so "12abc" gives 12 and text
				' with no leading digits gives 0.
				ELMEVEX_QuotationHelp.Quotation_Id = Val(HelpDT.Rows(0)("Quotation_Id"))
				ELMEVEX_QuotationHelp.Quotation_No = Val(HelpDT.Rows(0)("Quotation_No"))
				' Style 103 in the query already made this dd/mm/yyyy text of 10 characters, so it
				' is trimmed, not parsed.
				ELMEVEX_QuotationHelp.Quotation_Date = Trim(HelpDT.Rows(0)("Quotation_Date"))
				ELMEVEX_QuotationHelp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
				ELMEVEX_QuotationHelp.Customer_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
				' Customer_Name, and every field from Approve on, is read by position. Reordering
				' the SELECT shifts these values into the wrong fields.
				ELMEVEX_QuotationHelp.Customer_Name = Trim(HelpDT.Rows(0)(5))

				ELMEVEX_QuotationHelp.Branch_Id = Trim(HelpDT.Rows(0)("Branch_Id"))
				ELMEVEX_QuotationHelp.RefNo = Trim(HelpDT.Rows(0)("RefNo"))
				' Remarks and other columns selected without isnull go straight to Trim. A
				' database null there cannot convert to String, so the catch below sets Ret to
				' False and shows the exception text.
				ELMEVEX_QuotationHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
				ELMEVEX_QuotationHelp.Payment = Trim(HelpDT.Rows(0)("Payment"))
				ELMEVEX_QuotationHelp.Delivery = Trim(HelpDT.Rows(0)("Delivery"))
				ELMEVEX_QuotationHelp.Tax = Trim(HelpDT.Rows(0)("Tax"))
				ELMEVEX_QuotationHelp.TotalAmount = Trim(HelpDT.Rows(0)("TotalAmount"))
				ELMEVEX_QuotationHelp.VatAmount = Trim(HelpDT.Rows(0)("VatAmount"))
				ELMEVEX_QuotationHelp.NetAmount = Trim(HelpDT.Rows(0)("NetAmount"))
				ELMEVEX_QuotationHelp.CurrencyId = Val(HelpDT.Rows(0)("CurrencyId"))
				ELMEVEX_QuotationHelp.Currency = Trim(HelpDT.Rows(0)("Currency"))
				ELMEVEX_QuotationHelp.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
				ELMEVEX_QuotationHelp.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
				ELMEVEX_QuotationHelp.User_Name = Trim(HelpDT.Rows(0)("User_Name"))
				ELMEVEX_QuotationHelp.User_Id = Val(HelpDT.Rows(0)("User_Id"))
				' The rate is rounded to two decimals as text, e.g. 3.6725 becomes "3.67" and 0.5
				' becomes "0.50".
				ELMEVEX_QuotationHelp.EXCHANGE_RATE = Format(Val(HelpDT.Rows(0)("EXCHANGE_RATE")), "#0.00")
				' ToString turns a database null into an empty string before Trim. CChar keeps
				' only the first character, e.g. "Yes" gives "Y".
				ELMEVEX_QuotationHelp.Approve = CChar(Trim(HelpDT.Rows(0).Item(21).ToString))
				ELMEVEX_QuotationHelp.ApproveDate = Trim(HelpDT.Rows(0).Item(22).ToString)
				ELMEVEX_QuotationHelp.Approve_By = Val(HelpDT.Rows(0).Item(23))
				ELMEVEX_QuotationHelp.BankID = Val(HelpDT.Rows(0).Item(24))
				ELMEVEX_QuotationHelp.BankName = Trim(HelpDT.Rows(0).Item(25))
				ELMEVEX_QuotationHelp.OtherChargers = Val(HelpDT.Rows(0).Item(26))
				ELMEVEX_QuotationHelp.OtherChargersAed = Val(HelpDT.Rows(0).Item(27))
				ELMEVEX_QuotationHelp.ExciseAmt = Val(HelpDT.Rows(0).Item(28))
				ELMEVEX_QuotationHelp.Dis_Amt = Val(HelpDT.Rows(0).Item(29))
				ELMEVEX_QuotationHelp.QuoType = Trim(HelpDT.Rows(0).Item(30))
				ELMEVEX_QuotationHelp.CusBranchid = Val(HelpDT.Rows(0).Item(31))
				ELMEVEX_QuotationHelp.CusBranchName = Trim(HelpDT.Rows(0).Item(32))
				ELMEVEX_QuotationHelp.department = Trim(HelpDT.Rows(0).Item(33))
				' crmquoid and crmquotation_no come through isnull(...,0), so a quotation with no
				' CRM link reads 0 for both.
				ELMEVEX_QuotationHelp.CRMquoId = Val(HelpDT.Rows(0).Item(34))

				ELMEVEX_QuotationHelp.CRMQuoNo = Val(HelpDT.Rows(0).Item(35))
				ELMEVEX_QuotationHelp.RoundOff = Trim(HelpDT.Rows(0).Item(36))
				ELMEVEX_QuotationHelp.RoundoffAmt = Val(HelpDT.Rows(0).Item(37))
				ELMEVEX_QuotationHelp.ContactPerson = Trim(HelpDT.Rows(0).Item(38))
				ELMEVEX_QuotationHelp.ContactNo = Trim(HelpDT.Rows(0).Item(39))
				ELMEVEX_QuotationHelp.ComContactPerson = Trim(HelpDT.Rows(0).Item(40))
				ELMEVEX_QuotationHelp.ComContactNo = Trim(HelpDT.Rows(0).Item(41))
				' billdisc and roundoffamt are also wrapped in isnull in the query, so a null
				' becomes 0 instead of reaching the catch.
				ELMEVEX_QuotationHelp.BillDisc = Val(HelpDT.Rows(0).Item(42))
				ELMEVEX_QuotationHelp.IgstApplicable = Trim(HelpDT.Rows(0).Item(43))
				ELMEVEX_QuotationHelp.registertype = Trim(HelpDT.Rows(0).Item(44))
			End If
		Catch exp As Exception
			' Ret is set to False here, although fields read before the failing column keep their
			' values.
			ELMEVEX_QuotationHelp.Ret = False
			MsgBox(exp.ToString)
		End Try
	End Function

	''' <summary>
	''' A lighter lookup over the header table alone: eight columns, no per-user table, and HelpQry
	''' holds the SELECT itself.
	''' </summary>
	Public Function ELMEVEX_Quotation_HeaderHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_QuotationheaderType
		ReDim StrColName(45)
		ReDim StrColCap(45)
		ReDim StrColWidth(45)
		StrColName(0) = "Quotation_Id"
		StrColName(1) = "Quotation_No"
		StrColName(2) = "Quotation_Date"
		StrColName(3) = "Customer_Id"
		StrColName(4) = "Customer_Code"
		StrColName(5) = "Customer_Name"
		StrColName(6) = "NetAmount"
		StrColName(7) = "RefNo"


		StrColCap(0) = "Quotation_Id"
		StrColCap(1) = "Quotation_No"
		StrColCap(2) = "Quotation_Date"
		StrColCap(3) = "Customer_Id"
		StrColCap(4) = "Customer_Code"
		StrColCap(5) = "Customer_Name"
		StrColCap(6) = "NetAmount"
		StrColCap(7) = "RefNo"

		' Only Quotation_No (100), Quotation_Date (80), Customer_Name (180), NetAmount (80) and
		' RefNo (80) get widths. The ids and the customer code are 0.
		StrColWidth(0) = 0
		StrColWidth(1) = 100
		StrColWidth(2) = 80
		StrColWidth(3) = 0
		StrColWidth(4) = 0
		StrColWidth(5) = 180
		StrColWidth(6) = 80
		StrColWidth(7) = 80

		' "where 1=1" lets StrCond be appended as one or more " and ..." clauses without first
		' checking whether it is empty. The customer log and user joins add no output column, but
		' the user table can still be named in StrCond. Distinct removes the duplicate rows these
		' joins can produce.
		HelpQry = " select distinct qh.quotation_id as quotation_id,qh.quotation_no as quotation_no,convert(char(10),qh.quotation_date,103) as quotation_date," & _
				  "qh.customer_id as customer_id,cm.customer_code as customer_code, cm.customer_name as customer_name,NetAmount,refno " & _
				  " from  elmevex_quotation_header as qh   left outer join elmevex_customer_mst as cm on (cm.customer_id = qh.customer_id) " & _
				   " left outer join tbl_customerlog_dtl as cl on(qh.customer_id =cl.customer_id) " & _
					 " left outer join elmevex_user_mst as um on cl.userid = um.user_id " & _
				   " where 1=1 "

		HelpQry = HelpQry & StrCond
		' Order by carries its own leading space here, so StrCond need not end in one.
		HelpQry = HelpQry & " Order by qh.Quotation_Id Desc"

		Dim objFrh As New frmHelp
		If objFrh.PopulateControls(1, "Quotation Help", 1, Trim(StrDefText), True) = True Then objFrh.ShowDialog()
		objFrh.Dispose()
		Try
			' The reading follows the full lookup, with Customer_Name again taken by position 5.
			' The catch below only shows the message and leaves Ret as it was set before the
			' failure.
			If HelpDT.Rows.Count <> 0 Then
				ELMEVEX_Quotation_HeaderHelp.Ret = True
				ELMEVEX_Quotation_HeaderHelp.Quotation_Id = Val(HelpDT.Rows(0)("Quotation_Id"))
				ELMEVEX_Quotation_HeaderHelp.Quotation_No = Val(HelpDT.Rows(0)("Quotation_No"))
				ELMEVEX_Quotation_HeaderHelp.Quotation_Date = Trim(HelpDT.Rows(0)("Quotation_Date"))
				ELMEVEX_Quotation_HeaderHelp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
				ELMEVEX_Quotation_HeaderHelp.Customer_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
				ELMEVEX_Quotation_HeaderHelp.Customer_Name = Trim(HelpDT.Rows(0)(5))
				ELMEVEX_Quotation_HeaderHelp.NetAmount = Val(HelpDT.Rows(0)("NetAmount"))
				ELMEVEX_Quotation_HeaderHelp.RefNo = Trim(HelpDT.Rows(0)("RefNo"))
			End If
		Catch exp As Exception
			MsgBox(exp.ToString)
		End Try
	End Function
End Class
End Namespace
