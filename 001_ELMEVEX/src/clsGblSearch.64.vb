' Builds lookup dialogs that let a user pick one row and return its fields as a typed result. The
' rows can be sales bills awaiting or holding e-invoice and e-way bill data, active users, or open
' purchase orders. Each function follows the same sequence: fill the shared StrColName, StrColCap
' and StrColWidth arrays with column names, captions and widths, and set the shared HelpQry SQL
' text. It then opens frmHelp through PopulateControls and ShowDialog, and afterwards reads the
' first row of the shared HelpDT table. The arrays and HelpQry are always filled before
' PopulateControls is called, and HelpDT is read only after the form is disposed. Ret is set True
' when a row is present and False when reading it throws, with the exception text shown in a
' message box instead of being raised.
Option Compare Text
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Offers sales bills whose e-invoice status is still 'N' and returns the chosen bill's header,
    ''' customer, company and fiscal year values.
    ''' </summary>
    Public Function ELMEVEX_Update_EInvoice_Response(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UpdateEInvoiceResponse

        ' An upper bound of 14 gives 15 slots each, but only slots 0 to 8 are filled below, so the
        ' rest stay Nothing.
        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}

        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Sales_Bill_Date"
        StrColName(3) = "Customer_Name"
        StrColName(4) = "Net_Amount"
        StrColName(5) = "E_InvoiceStatus"
        StrColName(6) = "Company_Id"
        StrColName(7) = "Customer_Id"
        StrColName(8) = "Fiscal_Year"

        StrColCap(0) = "Sales_Bill_Id"
        StrColCap(1) = "Bill No"
        StrColCap(2) = "Bill Date"
        StrColCap(3) = "Customer Name"
        StrColCap(4) = "Net Amount"
        StrColCap(5) = "E_InvoiceStatus"
        StrColCap(6) = "Company_Id"
        StrColCap(7) = "Customer_Id"
        StrColCap(8) = "Fiscal_Year"

        ' The bill id, status, company, customer id and fiscal year columns get width 0, yet their
        ' values are still read back into the result below.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 100
        StrColWidth(3) = 280
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0

        ' Only bills with E_InvoiceStatus 'N' are listed, and the inner join drops bills whose
        ' Customer_Id has no customer master row. Style 103 turns the date into dd/mm/yyyy text,
        ' so Sales_Bill_Date comes back as a string.
        HelpQry = " select Sales_Bill_Id,Sales_Bill_No," & _
                  "convert(varchar(10),Sales_Bill_Date,103)as Sales_Bill_Date,Customer_Name,Net_Amount ,E_InvoiceStatus,Sb.Company_Id,Sb.Customer_Id," & _
                  "Fiscal_Year from ELMEVEX_Sales_Bill_Header as Sb " & _
                  " inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=Sb.Customer_Id where 1 = 1 " & _
                  " and E_InvoiceStatus='N' "
        ' StrCond is appended as raw SQL after "where 1 = 1 and E_InvoiceStatus='N'", so it must
        ' start with " and". For example, " and Sb.Company_Id=3" yields "...E_InvoiceStatus='N'
        ' and Sb.Company_Id=3 Order by Sales_Bill_Id Desc".
        HelpQry = HelpQry & StrCond & " Order by Sales_Bill_Id Desc"

        Dim objHelp As New frmHelp
        ' ShowDialog runs only when PopulateControls returns True, but the code below reads HelpDT
        ' either way.
        If objHelp.PopulateControls(1, "Sales Bill HELP", 1, Trim(StrDefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try

            ' With no row, nothing is assigned, so the caller gets the result type's default value
            ' and Ret is never set True.
            If HelpDT.Rows.Count <> 0 Then

                ' Ret is set before the fields. If a conversion below throws, the Catch sets it
                ' back to False.
                ELMEVEX_Update_EInvoice_Response.Ret = True
                ' Val parses the leading numeric part of the value's text, so a bill number such
                ' as "12A" becomes 12 and non-numeric text becomes 0.
                ELMEVEX_Update_EInvoice_Response.Sales_Bill_Id = Val(HelpDT.Rows(0)("Sales_Bill_Id"))
                ELMEVEX_Update_EInvoice_Response.Sales_Bill_No = Val(HelpDT.Rows(0)("Sales_Bill_No"))
                ' Trim on a DBNull value throws an invalid cast, which lands in the Catch.
                ' Fiscal_Year avoids this with & "", turning a null into an empty string.
                ELMEVEX_Update_EInvoice_Response.Sales_Bill_Date = Trim(HelpDT.Rows(0)("Sales_Bill_Date"))
                ELMEVEX_Update_EInvoice_Response.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_Update_EInvoice_Response.Net_Amount = Val(HelpDT.Rows(0)("Net_Amount"))
                ELMEVEX_Update_EInvoice_Response.E_InvoiceStatus = Trim(HelpDT.Rows(0)("E_InvoiceStatus"))
                ELMEVEX_Update_EInvoice_Response.Company_Id = Val(HelpDT.Rows(0)("Company_Id"))
                ELMEVEX_Update_EInvoice_Response.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_Update_EInvoice_Response.Fiscal_Year = Trim(HelpDT.Rows(0)("Fiscal_Year") & "")

            End If

        Catch ex As Exception
            ELMEVEX_Update_EInvoice_Response.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Offers bills that already have a row in TBL_SALES_E_Invoice_E_WAY and returns the IRN and
    ''' acknowledgement number and date stored there.
    ''' </summary>
    Public Function ELMEVEX_Update_EInvoice_Response_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UpdateEInvoiceResponse

        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}

        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Customer_Name"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Irn"
        StrColName(5) = "AckNo"
        StrColName(6) = "AckDt"

        StrColCap(0) = "Sales_Bill_Id"
        StrColCap(1) = "Bill No"
        StrColCap(2) = "Customer Name"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Irn"
        StrColCap(5) = "AckNo"
        StrColCap(6) = "AckDt"

        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 200
        StrColWidth(6) = 60

        ' No status filter applies here. The inner joins keep only bills with an e-invoice row and
        ' matching company and customer master rows, and AckDt is formatted as dd/mm/yyyy text.
        HelpQry = " select Sales_Bill_Id,Sales_Bill_No,Customer_Name,SBH.Customer_Id,Irn,AckNo, CONVERT(varchar(10),AckDt,103) as AckDt  " & _
                  "from ELMEVEX_Sales_Bill_Header as SBH " & _
                  " inner join TBL_SALES_E_Invoice_E_WAY  " & _
                  "On Sales_Bill_Id=SalesBillId   inner join ELMEVEX_COMPANY_MST as C " & _
                  "on  C.Company_Id=SBH.Company_Id   inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=SBH.Customer_ID where 1=1 "

        HelpQry = HelpQry & StrCond & " Order by Sales_Bill_Id Desc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Sales Bill HELP", 1, Trim(StrDefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try

            If HelpDT.Rows.Count <> 0 Then

                ELMEVEX_Update_EInvoice_Response_Help.Ret = True
                ELMEVEX_Update_EInvoice_Response_Help.Sales_Bill_Id = Val(HelpDT.Rows(0)("Sales_Bill_Id"))
                ELMEVEX_Update_EInvoice_Response_Help.Sales_Bill_No = Val(HelpDT.Rows(0)("Sales_Bill_No"))
                ELMEVEX_Update_EInvoice_Response_Help.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_Update_EInvoice_Response_Help.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ' The & "" makes a null Irn or AckDt an empty string, and a null AckNo becomes
                ' Val("") = 0, so missing acknowledgement data does not reach the Catch.
                ELMEVEX_Update_EInvoice_Response_Help.Irn = Trim(HelpDT.Rows(0)("Irn") & "")
                ELMEVEX_Update_EInvoice_Response_Help.AckNo = Val(HelpDT.Rows(0)("AckNo") & "")
                ELMEVEX_Update_EInvoice_Response_Help.AckDt = Trim(HelpDT.Rows(0)("AckDt") & "")

            End If

        Catch ex As Exception
            ELMEVEX_Update_EInvoice_Response_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Same bill lookup as the e-invoice help, but it returns the e-way bill number, date and
    ''' validity date instead of the IRN fields.
    ''' </summary>
    Public Function ELMEVEX_Update_Ewaybill_Response_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UpdateEwaybillResponse

        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}

        StrColName(0) = "Sales_Bill_Id"
        StrColName(1) = "Sales_Bill_No"
        StrColName(2) = "Customer_Name"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "EwbNo"
        StrColName(5) = "EwbDt"
        StrColName(6) = "EwbValidTill"

        StrColCap(0) = "Sales_Bill_Id"
        StrColCap(1) = "Bill No"
        StrColCap(2) = "Customer Name"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "EwbNo"
        StrColCap(5) = "EwbDt"
        StrColCap(6) = "EwbValidTill"

        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 200
        StrColWidth(6) = 60

        ' Both EwbDt and EwbValidTill are converted to dd/mm/yyyy text in SQL, so the result
        ' carries them as strings.
        HelpQry = " select Sales_Bill_Id,Sales_Bill_No,Customer_Name,SBH.Customer_Id,EwbNo,CONVERT(varchar(10),EwbDt,103) as EwbDt, " & _
                  "CONVERT(varchar(10),EwbValidTill,103) as EwbValidTill  " & _
                  "from ELMEVEX_Sales_Bill_Header as SBH " & _
                  " inner join TBL_SALES_E_Invoice_E_WAY  " & _
                  "On Sales_Bill_Id=SalesBillId   inner join ELMEVEX_COMPANY_MST as C " & _
                  "on  C.Company_Id=SBH.Company_Id   inner " & _
                  "join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=SBH.Customer_ID where 1=1 "

        HelpQry = HelpQry & StrCond & " Order by Sales_Bill_Id Desc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(1, "Sales Bill HELP", 1, Trim(StrDefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try

            If HelpDT.Rows.Count <> 0 Then

                ELMEVEX_Update_Ewaybill_Response_Help.Ret = True
                ELMEVEX_Update_Ewaybill_Response_Help.Sales_Bill_Id = Val(HelpDT.Rows(0)("Sales_Bill_Id"))
                ELMEVEX_Update_Ewaybill_Response_Help.Sales_Bill_No = Val(HelpDT.Rows(0)("Sales_Bill_No"))
                ELMEVEX_Update_Ewaybill_Response_Help.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_Update_Ewaybill_Response_Help.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ' Convert.ToString maps DBNull to an empty string, so a bill with no e-way data
                ' yet returns empty fields rather than failing.
                ELMEVEX_Update_Ewaybill_Response_Help.EwbNo = Trim(Convert.ToString(HelpDT.Rows(0)("EwbNo")))
                ELMEVEX_Update_Ewaybill_Response_Help.EwbDt = Trim(Convert.ToString(HelpDT.Rows(0)("EwbDt")))
                ELMEVEX_Update_Ewaybill_Response_Help.EwbValidTill = Trim(Convert.ToString(HelpDT.Rows(0)("EwbValidTill")))

            End If

        Catch ex As Exception
            ELMEVEX_Update_Ewaybill_Response_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Lists users from ELMEVEX_USER_MST filtered by an active flag, and lets the caller choose the
    ''' default index and the dialog title.
    ''' </summary>
    Public Function UsersHelp(Optional ByVal strDefText As String = "", _
                                   Optional ByVal DefaultIndex As Integer = 1, _
                                   Optional ByVal cbinausr As String = "Y", _
                                   Optional ByVal HelpName As String = "Users Help") As UsersType

        ' An upper bound of 7 gives 8 slots, and all 8 are filled below.
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "User_Id"
        StrColName(1) = "User_Code"
        StrColName(2) = "User_Name"
        StrColName(3) = "Department"
        StrColName(4) = "Designation"
        StrColName(5) = "Emailid"
        StrColName(6) = "Created_By"
        StrColName(7) = "Modify_By"

        StrColCap(0) = "User Id"
        StrColCap(1) = "User Code"
        StrColCap(2) = "User"
        StrColCap(3) = "Department"
        StrColCap(4) = "Designation"
        StrColCap(5) = "Email"
        ' The Created_By and Modify_By columns are captioned Supervisor1 and Supervisor2, and
        ' their values are returned in Sup1 and Sup2.
        StrColCap(6) = "Supervisor1"
        StrColCap(7) = "Supervisor2"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 180
        StrColWidth(3) = 180
        StrColWidth(4) = 180
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0


        ' Single quotes in cbinausr are doubled so the value stays one SQL literal. The default
        ' "Y" gives User_Active='Y', and "O'K" gives 'O''K'. Branch_Log='Y' is always required,
        ' and isnull makes a missing Modify_By come back as 0.
        HelpQry = " Select " & _
               "User_Id,User_Code,User_Name,Department,Designation,Emailid,Created_By,isnull(Modify_By,0) as Modify_By From   ELMEVEX_USER_MST where User_Active= '" & Replace(cbinausr, "'", "''") & "' and Branch_Log='Y' "
        HelpQry = HelpQry & " Order by User_Code Asc"

        Dim objHelp As New frmHelp
        ' Unlike the bill lookups, the first PopulateControls argument and the title come from the
        ' caller's DefaultIndex and HelpName.
        If objHelp.PopulateControls(DefaultIndex, HelpName, 1, Trim(strDefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try

            If HelpDT.Rows.Count <> 0 Then

                UsersHelp.Ret = True
                ' Values are assigned without explicit conversion and rely on late binding under
                ' Option Strict Off. Only Dept, Designation and MailId use & "" to turn nulls into
                ' empty strings.
                UsersHelp.userid = HelpDT.Rows(0).Item("User_Id")
                UsersHelp.UserCode = HelpDT.Rows(0).Item("User_Code")
                UsersHelp.UserName = HelpDT.Rows(0).Item("User_Name")
                UsersHelp.Dept = HelpDT.Rows(0).Item("Department") & ""
                UsersHelp.Designation = HelpDT.Rows(0).Item("Designation") & ""
                UsersHelp.MailId = HelpDT.Rows(0).Item("Emailid") & ""
                UsersHelp.Sup1 = HelpDT.Rows(0).Item("Created_By")
                UsersHelp.Sup2 = HelpDT.Rows(0).Item("Modify_By")

            End If

        Catch ex As Exception
            UsersHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Offers purchase orders with vendor, currency, source, purchase type and company, and by
    ''' default only orders not yet closed.
    ''' </summary>
    Public Function GenPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabPOType

        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}

        StrColName(0) = "PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "H.PONO"
        StrColName(3) = "PODt"
        StrColName(4) = "DelDt"
        StrColName(5) = "AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "Curr"
        StrColName(8) = "Source"
        StrColName(9) = "PurType"
        StrColName(10) = "PoType"
        StrColName(11) = "CompanyID"
        StrColName(12) = "Company"

        StrColCap(0) = "PoNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "PONO"
        StrColCap(3) = "PODT"
        StrColCap(4) = "DelDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorId"
        StrColCap(7) = "Curr"
        StrColCap(8) = "Source"
        StrColCap(9) = "PurType"
        StrColCap(10) = "POType"
        StrColCap(11) = "CompanyID"
        StrColCap(12) = "Company"

        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 60
        StrColWidth(4) = 60
        ' InStr on the lowered condition checks whether the caller already filters by account. For
        ' example, " and G.AccID=7" contains "accid", so the vendor name column gets width 0.
        If InStr(LCase(StrCond), "accid") > 0 Then StrColWidth(5) = 0 Else StrColWidth(5) = 200
        StrColWidth(6) = 0
        StrColWidth(7) = 200
        StrColWidth(8) = 100
        StrColWidth(9) = 200
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        ' A condition mentioning "tounit" gives the Company column width 0, and any other
        ' condition gives it 100.
        If InStr(LCase(StrCond), "tounit") > 0 Then StrColWidth(12) = 0 Else StrColWidth(12) = 100

        ' With the default blnPoClose True, the open-only filter is added after the caller's
        ' condition. StrCond is ByVal, so the caller's string is unchanged, and passing False also
        ' lists closed orders.
        If blnPoClose = True Then
            StrCond = StrCond + " and H.PoClose='N'"
        End If
        ' Joining the detail table repeats each header once per detail line, while only header
        ' columns are selected. Distinct collapses those repeats to one row per order. StrCond
        ' lands between the join conditions and Order by, so it must begin with " and".
        HelpQry = " Select Distinct PurNo as Purno,finYear,H.PONO as pono" & _
        ",convert(char(10),H.PODt,103) as PODt,Convert(char(10),H.DelDt,103) as DelDt,G.AccName,H.VendorID" & _
        ",H.Curr,H.Source, " & _
        " H.PurType, H.Potype,C.CompanyID,C.Company  from tblFabPurhdr H,tblFabPurDtl D,tblGenMst G,tblCompanyMst C " & _
        " Where G.AccID = H.VendorID And H.PONO=D.PONO and  C.CompanyID=H.CompanyID " & StrCond & _
        " Order by H.PONO Desc "


        Dim objHelp As New frmHelp
        ' This lookup passes 0 as the first PopulateControls argument, where the bill lookups pass
        ' 1.
        If objHelp.PopulateControls(0, "General Purchase Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try

            If HelpDT.Rows.Count <> 0 Then

                GenPOHelp.Ret = True
                ' The column is aliased "Purno", and DataTable column lookup falls back to a
                ' case-insensitive match, so "PurNo" still finds it.
                GenPOHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                GenPOHelp.Finyear = Val(HelpDT.Rows(0).Item("Finyear"))
                ' The order number is read by position: ordinal 2 is H.PONO, aliased pono in the
                ' select list.
                GenPOHelp.PONO = Val(HelpDT.Rows(0).Item(2))
                GenPOHelp.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                GenPOHelp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt") & "")
                GenPOHelp.Vendor = Trim(HelpDT.Rows(0).Item("AccName"))
                GenPOHelp.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                GenPOHelp.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                GenPOHelp.Source = Trim(HelpDT.Rows(0).Item("Source"))
                GenPOHelp.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                GenPOHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                GenPOHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                GenPOHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))

            End If

        Catch ex As Exception
            GenPOHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Offers open fabric purchase orders, which are always filtered to PoClose 'N', along with
    ''' their vendor and company.
    ''' </summary>
    Public Function RecFabPOHelp(ByVal DefText As String, ByVal StrCond As String) As FabPOType

        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}

        StrColName(0) = "PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "H.PONO"
        StrColName(3) = "PODt"
        StrColName(4) = "DelDt"
        StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "PoType"
        StrColName(8) = "companyID"
        StrColName(9) = "Company"
        StrColName(10) = "ToUnit"

        StrColCap(0) = "PoNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "PONO"
        StrColCap(3) = "PODT"
        StrColCap(4) = "DelDt"
        StrColCap(5) = "AccName"
        StrColCap(6) = "AccId"
        StrColCap(7) = "POType"
        StrColCap(8) = "companyID"
        StrColCap(9) = "Company"
        StrColCap(10) = "Tounit"


        StrColWidth(0) = 80
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        If InStr(LCase(StrCond), "accid") > 0 Then StrColWidth(5) = 0 Else StrColWidth(5) = 200
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        ' There is no LCase here, but Option Compare Text makes InStr compare case-insensitively,
        ' so "ToUnit" in the condition also hides the Company column.
        If InStr(StrCond, "tounit") > 0 Then StrColWidth(9) = 0 Else StrColWidth(9) = 100
        StrColWidth(10) = 0

        ' The extra joins keep only orders whose detail lines have a matching tblFabSpec row and
        ' whose ToUnit and Type match a KPurchaseUnit row. H.TOUnit is selected for the grid but
        ' is not copied into the result.
        HelpQry = " Select Distinct PurNo,FinYear,H.PONO,convert(char(10),H.PODt,103) as PODt," & _
         " Convert(char(10),H.DelDt,103) as DelDt,G.AccName as Vendor,G.AccId as VendorID,PoType,c.companyID,c.Company,H.TOUnit " & _
         " from tblGenMSt G ,tblFabPurHdr H,tblFabPurDtl D,tblCompanyMst C,KPurchaseUnit U,tblFabSpec S " & _
         " Where G.AccID=H.VendorID And D.PONO=H.PONO And H.PoClose='N' and C.CompanyID=H.CompanyID And D.SpNo=S.SpNo And U.TypeID=H.ToUnit and U.Type=H.Type  " & StrCond & _
         " Order by H.PONO desc"


        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Fabric Purchase Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try

            If HelpDT.Rows.Count <> 0 Then

                RecFabPOHelp.Ret = True
                RecFabPOHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                RecFabPOHelp.Finyear = Val(HelpDT.Rows(0).Item("FinYEar"))
                RecFabPOHelp.PONO = Val(HelpDT.Rows(0).Item(2))
                RecFabPOHelp.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                RecFabPOHelp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt") & "")
                ' AccName is aliased as Vendor in the query, so no column named AccName exists,
                ' and the vendor name is read by position 5.
                RecFabPOHelp.Vendor = Trim(HelpDT.Rows(0).Item(5))
                RecFabPOHelp.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                RecFabPOHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                RecFabPOHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                RecFabPOHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
            End If

        Catch ex As Exception
            RecFabPOHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

End Class
End Namespace
