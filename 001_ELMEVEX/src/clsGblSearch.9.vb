' Opens modal pick-lists for account groups, suppliers, purchase bills and payment ledgers, and
' turns the picked row into a typed result. Each function rewrites the shared StrColName,
' StrColCap and StrColWidth arrays and the HelpQry text. It then builds a frmHelp, shows it only
' when PopulateControls returns True, disposes it, and reads row 0 of the shared HelpDT. Every
' call overwrites the same shared fields, so the arrays and query are set before frmHelp is
' created and one help's values never carry into the next. Callers pass extra SQL through StrCond,
' and several functions append company and branch filters after it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lists groups from the V_AccGrpMst_GrpUnder view and returns the picked group's twelve
    ''' columns; unlike ELMEVEX_AccGroupHelp, the result carries no DefaultGrp.
    ''' </summary>
    Public Function ELMEVEX_AccGroupHelp_UnderGrp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccGroupType
        ' -- this help will show only Under Group
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        StrColName(0) = "Group_Id"
        StrColName(1) = "GroupName"
        StrColName(2) = "Under_Group_Id"
        StrColName(3) = "Under_GrpName"
        StrColName(4) = "Nature_Of_Group"
        StrColName(5) = "Group_Behave"
        StrColName(6) = "Nett_Debit"
        StrColName(7) = "Used_Calculation"
        StrColName(8) = "Method_Allocate"
        StrColName(9) = "Active"
        StrColName(10) = "Type"
        StrColName(11) = "UU_GrpName"

        StrColCap(0) = "Group_Id"
        StrColCap(1) = "Group"
        StrColCap(2) = "Under_Group_Id"
        StrColCap(3) = "Under Group"
        StrColCap(4) = "Nature_Of_Group"
        StrColCap(5) = "Group_Behave"
        StrColCap(6) = "Nett_Debit"
        StrColCap(7) = "Used_Calculation"
        StrColCap(8) = "Method_Allocate"
        StrColCap(9) = "Active"
        StrColCap(10) = "Type"
        StrColCap(11) = "UU_GrpName"

        ' Only Group, Under Group and Active get a nonzero width; the id and flag columns are
        ' still fetched so they can be copied into the result below.
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 0
        StrColWidth(3) = 250
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' Where 1=1 lets StrCond be appended unchanged, so a caller's condition must start with
        ' and, e.g. " and Under_Group_Id = 3"; an empty StrCond keeps every row of the view.
        HelpQry = " Select Group_Id,GroupName,Under_Group_Id,Under_GrpName,Nature_Of_Group,Group_Behave,Nett_Debit,Used_Calculation,Method_Allocate,   Active,Type,UU_GrpName from V_AccGrpMst_GrpUnder" & _
                     " Where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by GroupName asc"

        Dim objHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True, the form is disposed either
        ' way, and the selection is taken from HelpDT afterwards rather than from the form.
        If objHelp.PopulateControls(1, "Group Help", 2, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            ' With no row in HelpDT, Ret is never set to True and no other field is written, so
            ' callers can test Ret to tell a pick from a cancel.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_AccGroupHelp_UnderGrp.Ret = True
                ' Convert.ToInt16 throws on a DBNull id or on a value above 32767; the catch only
                ' shows the message, so Ret is already True and the later fields stay unset in
                ' that case.
                ELMEVEX_AccGroupHelp_UnderGrp.Group_Id = Convert.ToInt16(HelpDT.Rows(0).Item(0))
                ELMEVEX_AccGroupHelp_UnderGrp.Group = HelpDT.Rows(0).Item(1).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Under_Group_Id = Convert.ToInt16(HelpDT.Rows(0).Item(2))
                ELMEVEX_AccGroupHelp_UnderGrp.Under_GrpName = HelpDT.Rows(0).Item(3).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Nature_Of_Group = HelpDT.Rows(0).Item(4).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Group_Behave = HelpDT.Rows(0).Item(5).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Nett_Debit = HelpDT.Rows(0).Item(6).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Used_Calculation = HelpDT.Rows(0).Item(7).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Method_Allocate = HelpDT.Rows(0).Item(8).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Active = HelpDT.Rows(0).Item(9).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.Type = HelpDT.Rows(0).Item(10).ToString
                ELMEVEX_AccGroupHelp_UnderGrp.UU_GrpName = HelpDT.Rows(0).Item(11).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same flow as the under-group help, but over V_AccGrpMst and with a thirteenth column,
    ''' DefaultGrp, which has zero width in the grid but is copied into the result.
    ''' </summary>
    Public Function ELMEVEX_AccGroupHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccGroupType
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)
        StrColName(0) = "Group_Id"
        StrColName(1) = "GroupName"
        StrColName(2) = "Under_Group_Id"
        StrColName(3) = "Under_GrpName"
        StrColName(4) = "Nature_Of_Group"
        StrColName(5) = "Group_Behave"
        StrColName(6) = "Nett_Debit"
        StrColName(7) = "Used_Calculation"
        StrColName(8) = "Method_Allocate"
        StrColName(9) = "Active"
        StrColName(10) = "Type"
        StrColName(11) = "UU_GrpName"
        StrColName(12) = "DefaultGrp"

        StrColCap(0) = "Group_Id"
        StrColCap(1) = "Group"
        StrColCap(2) = "Under_Group_Id"
        StrColCap(3) = "Under Group"
        StrColCap(4) = "Nature_Of_Group"
        StrColCap(5) = "Group_Behave"
        StrColCap(6) = "Nett_Debit"
        StrColCap(7) = "Used_Calculation"
        StrColCap(8) = "Method_Allocate"
        StrColCap(9) = "Active"
        StrColCap(10) = "Type"
        StrColCap(11) = "UU_GrpName"
        StrColCap(12) = "DefaultGrp"

        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 0
        StrColWidth(3) = 250
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0

        HelpQry = " Select Group_Id,GroupName,Under_Group_Id,Under_GrpName,Nature_Of_Group,Group_Behave,Nett_Debit,Used_Calculation,Method_Allocate,   Active,Type,UU_GrpName,DefaultGrp from V_AccGrpMst" & _
                  " Where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by GroupName asc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Group Help", 2, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_AccGroupHelp.Ret = True
                ' Every field is read by position, so reordering the select list in HelpQry shifts
                ' these values into the wrong fields.
                ELMEVEX_AccGroupHelp.Group_Id = Convert.ToInt16(HelpDT.Rows(0).Item(0))
                ELMEVEX_AccGroupHelp.Group = HelpDT.Rows(0).Item(1).ToString
                ELMEVEX_AccGroupHelp.Under_Group_Id = Convert.ToInt16(HelpDT.Rows(0).Item(2))
                ELMEVEX_AccGroupHelp.Under_GrpName = HelpDT.Rows(0).Item(3).ToString
                ELMEVEX_AccGroupHelp.Nature_Of_Group = HelpDT.Rows(0).Item(4).ToString
                ELMEVEX_AccGroupHelp.Group_Behave = HelpDT.Rows(0).Item(5).ToString
                ELMEVEX_AccGroupHelp.Nett_Debit = HelpDT.Rows(0).Item(6).ToString
                ELMEVEX_AccGroupHelp.Used_Calculation = HelpDT.Rows(0).Item(7).ToString
                ELMEVEX_AccGroupHelp.Method_Allocate = HelpDT.Rows(0).Item(8).ToString
                ELMEVEX_AccGroupHelp.Active = HelpDT.Rows(0).Item(9).ToString
                ELMEVEX_AccGroupHelp.Type = HelpDT.Rows(0).Item(10).ToString
                ELMEVEX_AccGroupHelp.UU_GrpName = HelpDT.Rows(0).Item(11).ToString
                ELMEVEX_AccGroupHelp.DefaultGrp = HelpDT.Rows(0).Item(12).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Supplier pick-list limited to the current company and ordered by name descending, so names
    ''' starting with Z are listed first.
    ''' </summary>
    Public Function ELMEVEX_SupplierHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_SupplierType
        ReDim StrColName(15)
        ReDim StrColCap(15)
        ReDim StrColWidth(15)

        StrColName(0) = "Supplier_Id"
        StrColName(1) = "Supplier_Name"
        StrColName(2) = "Supplier_Code"
        StrColName(3) = "Contact_Person"
        StrColName(4) = "Address1"
        StrColName(5) = "Address2"
        StrColName(6) = "Area_Code"
        StrColName(7) = "City"
        StrColName(8) = "Zip_Code"
        StrColName(9) = "State"
        StrColName(10) = "Country"
        StrColName(11) = "Phone"
        StrColName(12) = "Fax"
        StrColName(13) = "EmailId"
        StrColName(14) = "TIN_No"
        StrColName(15) = "Active"

        StrColCap(0) = "Supplier_Id"
        StrColCap(1) = "Supplier_Name"
        StrColCap(2) = "Supplier_Code"
        StrColCap(3) = "Contact_Person"
        StrColCap(4) = "Address1"
        StrColCap(5) = "Address2"
        StrColCap(6) = "Area_Code"
        StrColCap(7) = "City"
        StrColCap(8) = "Zip_Code"
        StrColCap(9) = "State"
        StrColCap(10) = "Country"
        StrColCap(11) = "Phone"
        StrColCap(12) = "Fax"
        StrColCap(13) = "EmailId"
        StrColCap(14) = "TIN_No"
        StrColCap(15) = "Active"

        ' Only Supplier_Name and Supplier_Code get a width; address and contact columns are
        ' fetched just to fill the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 150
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

        ' The company filter is joined after the caller's condition; StrCond is ByVal, so the
        ' caller's own string is left unchanged.
        StrCond = StrCond & " and Company_Id = " & gblCompId

        HelpQry = " select Supplier_Id,Supplier_Name,Supplier_Code,Contact_Person,Address1,Address2,Area_Code,City, " & _
                  " Zip_Code,State,Country,Phone,Fax,EmailId,TIN_No,Active from ELMEVEX_SUPPLIER_MST where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Supplier_Name Desc"
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Supplier Help", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_SupplierHelp.Ret = True
                ' Val reads only leading digits and gives 0 when none lead: Val("001") is 1 and
                ' Val("S001") is 0, which matters for Supplier_Code as well.
                ELMEVEX_SupplierHelp.Supplier_Id = Val(HelpDT.Rows(0).Item(0))
                ' Trim on the raw item needs a string conversion, so a DBNull name throws into the
                ' catch, whereas the ToString columns below turn DBNull into an empty string.
                ELMEVEX_SupplierHelp.Supplier_Name = Trim(HelpDT.Rows(0).Item(1))
                ' Appending "" turns a DBNull code into an empty string, which Val then reads as
                ' 0.
                ELMEVEX_SupplierHelp.Supplier_Code = Val(HelpDT.Rows(0).Item(2) & "")
                ELMEVEX_SupplierHelp.Contact_Person = Trim(HelpDT.Rows(0).Item(3).ToString)
                ELMEVEX_SupplierHelp.Address1 = Trim(HelpDT.Rows(0).Item(4).ToString)
                ELMEVEX_SupplierHelp.Address2 = Trim(HelpDT.Rows(0).Item(5).ToString)
                ELMEVEX_SupplierHelp.Area_Code = Trim(HelpDT.Rows(0).Item(6).ToString)
                ELMEVEX_SupplierHelp.City = Trim(HelpDT.Rows(0).Item(7).ToString)
                ELMEVEX_SupplierHelp.Zip_Code = Trim(HelpDT.Rows(0).Item(8).ToString)
                ELMEVEX_SupplierHelp.State = Trim(HelpDT.Rows(0).Item(9).ToString)
                ELMEVEX_SupplierHelp.Country = Trim(HelpDT.Rows(0).Item(10).ToString)
                ELMEVEX_SupplierHelp.Phone = Trim(HelpDT.Rows(0).Item(11).ToString)
                ELMEVEX_SupplierHelp.Fax = Trim(HelpDT.Rows(0).Item(12).ToString)
                ELMEVEX_SupplierHelp.EmailId = Trim(HelpDT.Rows(0).Item(13).ToString)
                ELMEVEX_SupplierHelp.TIN_No = Trim(HelpDT.Rows(0).Item(14).ToString)
                ' Active is read by column name rather than by position 15; both refer to the last
                ' column of the select list.
                ELMEVEX_SupplierHelp.Active = Trim(HelpDT.Rows(0)("Active").ToString)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Unlike the group helps, a failed read resets Ret to False, so a half-filled result
            ' is not reported as a pick.
            ELMEVEX_SupplierHelp.Ret = False
        End Try
    End Function

    ''' <summary>
    ''' Lists purchase bills of the current company and branch, highest PurId first, for choosing a
    ''' bill in a payment request.
    ''' </summary>
    Public Function ELMEVEX_PaymentApprovalReqHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PaymentApporvalReq
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)

        StrColName(0) = "PurId"
        StrColName(1) = "PurNo"
        StrColName(2) = "PurDate"
        StrColName(3) = "Net_Amt"


        StrColCap(0) = "PurId"
        StrColCap(1) = "Bill_No"
        StrColCap(2) = "Bill_Date"
        StrColCap(3) = "Net_Amt"


        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 150


        ' Company and branch ids come from the global settings and are joined after StrCond with
        ' and.
        StrCond = StrCond & " and Company_Id = " & gblCompId
        StrCond = StrCond & " and Branch_Id = " & gblBranchId


        ' Convert style 103 renders PurDate as dd/mm/yyyy text, so the date reaches the result as
        ' a string; PurNo and NetAmt are aliased to Bill_No and Net_Amt.
        HelpQry = " select PurId,PurNo as Bill_No,convert(varchar(10),PurDate,103) as Bill_Date,NetAmt as Net_Amt from Elmevex_PurchaseBill_Hdr as PBH where 1=1 "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by PurId Desc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Bill Payment Request", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_PaymentApprovalReqHelp.Ret = True
                ELMEVEX_PaymentApprovalReqHelp.PurId = Val(HelpDT.Rows(0).Item(0))
                ' The bill number goes through Val, so only its leading numeric part survives:
                ' "12/A" gives 12 and "INV12" gives 0.
                ELMEVEX_PaymentApprovalReqHelp.PurNo = Val(HelpDT.Rows(0).Item(1))
                ELMEVEX_PaymentApprovalReqHelp.PurDate = Trim(HelpDT.Rows(0).Item(2))
                ELMEVEX_PaymentApprovalReqHelp.Net_Amt = Val(HelpDT.Rows(0).Item(3))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists customers that appear on payment requests tied to a purchase bill; Distinct gives one
    ''' row per ledger and name pair.
    ''' </summary>
    Public Function ELMEVEX_AccountPaymenCustHelP(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccountPayment
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim Strcolwidth(2)

        StrColName(0) = "Ledger_Id"
        StrColName(1) = "Customer_Name"

        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "Customer_Name"

        StrColWidth(0) = 0
        StrColWidth(1) = 400

        ' PH also carries Company_Id and Branch_Id (the _New help filters on them), so the PRH
        ' prefix keeps the filter unambiguous.
        StrCond = StrCond & " and PRH.Company_Id = " & gblCompId
        StrCond = StrCond & " and PRH.Branch_Id = " & gblBranchId

        ' The four tables are joined in the where clause: request header to detail, detail ledger
        ' to customer, and bill header to the request's BillNo; a request whose BillNo matches no
        ' PurId drops out.
        HelpQry = " select Distinct Ledger_Id,Customer_Name from Elmevex_PaymentReq_Header as PRH,Elmevex_PaymentReq_Detail as PRD,Elmevex_PurchaseBill_Hdr as PH,ELMEVEX_CUSTOMER_MST as CM where PRH.PaymentReq_Id = PRD.PaymentReq_Id and PRD.Ledger_Id = CM.Customer_Id and PH.PurId = BillNo  "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Ledger_Id Asc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Account Payment", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_AccountPaymenCustHelP.Ret = True
                ELMEVEX_AccountPaymenCustHelP.Ledger_Id = Val(HelpDT.Rows(0).Item(0))
                ' Ledger_Id comes from the request detail and equals CM.Customer_Id through the
                ' join, so it identifies the customer row.
                ELMEVEX_AccountPaymenCustHelP.Customer_Name = Trim(HelpDT.Rows(0).Item(1))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Ledger pick-list built from purchase bills instead of payment requests: any supplier with a
    ''' bill in the current company and branch appears once.
    ''' </summary>
    Public Function ELMEVEX_AccountPaymenCustHelP_New(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccountPayment
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim Strcolwidth(2)
        StrColName(0) = "Supplier_Id"
        StrColName(1) = "Customer_Name"
        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "Ledger"
        StrColWidth(0) = 0
        StrColWidth(1) = 400
        StrCond = StrCond & " and PH.Company_Id = " & gblCompId
        StrCond = StrCond & " and PH.Branch_Id = " & gblBranchId
        ' Supplier_Id is matched against Customer_Id, so suppliers must exist in the customer
        ' master; the aliases Ledger_Id and Ledger give the same two-column shape as the other
        ' ledger help.
        HelpQry = " select Distinct Supplier_Id as Ledger_Id,Customer_Name as Ledger from Elmevex_PurchaseBill_Hdr as PH,ELMEVEX_CUSTOMER_MST as CM where PH.Supplier_Id = CM.Customer_Id "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Customer_Name Asc"
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Ledger Help ", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_AccountPaymenCustHelP_New.Ret = True
                ' Both ledger helps fill only Ledger_Id and Customer_Name of
                ' ELMEVEX_AccountPayment; its other fields are not written here.
                ELMEVEX_AccountPaymenCustHelP_New.Ledger_Id = Val(HelpDT.Rows(0).Item(0))
                ELMEVEX_AccountPaymenCustHelP_New.Customer_Name = Trim(HelpDT.Rows(0).Item(1))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists payment-request lines with their purchase bill and the amount still owed; with no
    ''' Distinct, a customer appears once per matching request line.
    ''' </summary>
    Public Function ELMEVEX_AccountPaymentHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_AccountPayment
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim Strcolwidth(9)

        StrColName(0) = "Ledger_Id"
        StrColName(1) = "Customer_Name"
        StrColName(2) = "PaymentReq_NO"
        StrColName(3) = "Remarks"
        StrColName(4) = "TotalPay"
        StrColName(5) = "PurNo"
        StrColName(6) = "BillNo"
        StrColName(7) = "PurDate"
        StrColName(8) = "NetAmt"
        ' Slot 9 holds the expression text rather than a column name; it sits at the position of
        ' the AlreadyPaid alias in the query.
        StrColName(9) = "Update_Paid_Amt+Update_Debit_Note_Amount"

        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "Customer_Name"
        StrColCap(2) = "PaymentReq_NO"
        StrColCap(3) = "Remarks"
        StrColCap(4) = "TotalPay"
        StrColCap(5) = "BillNo"
        StrColCap(6) = "BillNumber"
        StrColCap(7) = "BillDate"
        StrColCap(8) = "NetAmt"
        StrColCap(9) = "Already Paid"

        ' Visible columns are customer, request number, remarks, amount due and bill number; the
        ' rest are fetched only to fill the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 200
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0

        StrCond = StrCond & " and PRH.Company_Id = " & gblCompId
        StrCond = StrCond & " and PRH.Branch_Id = " & gblBranchId

        ' TotalPay is what is still due: NetAmt 10000 with 6000 paid and 1000 in debit notes gives
        ' TotalPay 3000 and AlreadyPaid 7000. If either update column is NULL, both sums come back
        ' NULL and Val below reads them as 0.
        HelpQry = " select Ledger_Id,Customer_Name,PaymentReq_NO,PRH.Remarks,(NetAmt - (Update_Paid_Amt+Update_Debit_Note_Amount)) as TotalPay,PurNo,PurId as BillNo,convert(varchar(10),PurDate,103) as PurDate,NetAmt,(Update_Paid_Amt+Update_Debit_Note_Amount) as AlreadyPaid  " _
                & " from Elmevex_PaymentReq_Header as PRH,Elmevex_PaymentReq_Detail as PRD,Elmevex_PurchaseBill_Hdr as PH,ELMEVEX_CUSTOMER_MST as CM " _
                & " where PRH.PaymentReq_Id = PRD.PaymentReq_Id and PRD.Ledger_Id = CM.Customer_Id and PH.PurId = BillNo  "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Ledger_Id Asc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Account Payment", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_AccountPaymentHelp.Ret = True
                ELMEVEX_AccountPaymentHelp.Ledger_Id = Val(HelpDT.Rows(0).Item(0))
                ELMEVEX_AccountPaymentHelp.Customer_Name = Trim(HelpDT.Rows(0).Item(1))
                ELMEVEX_AccountPaymentHelp.PaymentReq_NO = Val(HelpDT.Rows(0).Item(2) & "")
                ELMEVEX_AccountPaymentHelp.Remarks = Trim(HelpDT.Rows(0).Item(3).ToString)
                ELMEVEX_AccountPaymentHelp.TotalPay = Val(HelpDT.Rows(0).Item(4) & "")
                ELMEVEX_AccountPaymentHelp.PurNo = Val(HelpDT.Rows(0).Item(5) & "")
                ' BillNo here holds the PurId alias, while PurNo holds the bill's own number.
                ELMEVEX_AccountPaymentHelp.BillNo = Val(HelpDT.Rows(0).Item(6) & "")
                ELMEVEX_AccountPaymentHelp.PurDate = Trim(HelpDT.Rows(0).Item(7))
                ELMEVEX_AccountPaymentHelp.NetAmt = Val(HelpDT.Rows(0).Item(8) & "")
                ELMEVEX_AccountPaymentHelp.AlreadyPaid = Val(HelpDT.Rows(0).Item(9) & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Clearing Ret on failure keeps callers from treating a partly read row as a pick.
            ELMEVEX_AccountPaymentHelp.Ret = False
        End Try
    End Function

End Class
End Namespace
