' Two lookup routines, each of which describes grid columns in the shared StrColName, StrColCap
' and StrColWidth arrays and builds SQL text in the shared HelpQry. Each then opens a frmHelp
' dialog and copies row 0 of the shared HelpDT table into the structure it returns. The arrays and
' HelpQry are filled before frmHelp is created, and HelpDT is read only after the form is
' disposed, so these steps must keep their order. Callers narrow a lookup by appending a filter
' through StrCond and pass starting text through StrDefText. Ret in the returned structure stays
' False when HelpDT has no rows or a conversion fails.
#Region "Imports...."
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.SqlClient
Imports System.Convert
Imports VB = Microsoft.VisualBasic

Imports TBSDB.clsTBSDB
Imports TBSDB.typTBSDB
Imports ELMEVEX.modHelp
Imports TBSHLP

Imports ELMEVEX.modGlobal
Imports ELMEVEX.frmHelp
Imports ELMEVEX.frmEditor
Imports ELMEVEX.clsGblDBClass
Imports ELMEVEX.clsGblDB
Imports ELMEVEX.clsGblMasterSearch
Imports ELMEVEX.clsGblTran
Imports Microsoft.VisualBasic.Compatibility



Namespace ELMEVEX
#End Region

#Region "Class clsGblSearch"
Partial Public Class clsGblSearch

#Region "CRMcusQuotationHelp"

#End Region

#Region "Class DC_SearchTypes"

#Region "Structure Admin.DC_Products"

#End Region


#End Region

#Region "Help Search Section"


#Region "CompanyLogHelp"
    ''' <summary>
    ''' Opens the company lookup. StrDefText is trimmed and passed to the dialog, and the picked row
    ''' is copied into a ELMEVEX_CompanyType.
    ''' </summary>
    Public Function ELMEVEX_CompanylogHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CompanyType
        ' ReDim to 44 gives 45 slots, indexes 0 to 44, one for each column of the SELECT below and
        ' in the same order. Without Preserve, it also clears whatever an earlier lookup left in
        ' these shared arrays. The three arrays are parallel, so adding a column means raising all
        ' three bounds and extending the query together.
        ReDim StrColName(44)
        ReDim StrColCap(44)
        ReDim StrColWidth(44)

        ' Each name must match the column name the query returns, including aliases such as
        ' AccBranch and Customer_Name that come from the joined table.
        StrColName(0) = "Company_Id"
        StrColName(1) = "Company_Name"
        StrColName(2) = "Company_Code"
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
        StrColName(14) = "TNGST"
        StrColName(15) = "CST"
        StrColName(16) = "TIN_No"
        StrColName(17) = "WebSit"
        StrColName(18) = "Remarks"
        StrColName(19) = "Banner"
        StrColName(20) = "Active"

        StrColName(21) = "mailpassword"
        StrColName(22) = "SMTPServer"
        StrColName(23) = "SMTPPort"
        StrColName(24) = "SSLRequired"
        StrColName(25) = "CCRequired"
        StrColName(26) = "CCEmailId"

        StrColName(27) = "AccBranch"
        StrColName(28) = "IFSCCode"
        StrColName(29) = "AccNo"
        StrColName(30) = "PanNo"
        StrColName(31) = "IssueDate"
        StrColName(32) = "ExpiryDate"
        StrColName(33) = "Bank_Id"
        StrColName(34) = "Customer_Name"
        StrColName(35) = "SwiftCode"
        StrColName(36) = "MICRCode"
        StrColName(37) = "StateCode"
        StrColName(38) = "StateId"
        StrColName(39) = "Prefix"
        StrColName(40) = "DrugLicense"

        StrColName(41) = "E_invoice_username"
        StrColName(42) = "E_invoice_password"

        StrColName(43) = "UdhayamRegNo"
        StrColName(44) = "Suffix"

        ' Slot i here is the header text for the column named in StrColName(i).
        StrColCap(0) = "Company Id"
        StrColCap(1) = "Company Name"
        StrColCap(2) = "Company Code"
        StrColCap(3) = "Contact Person"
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
        StrColCap(14) = "TNGST"
        StrColCap(15) = "CST"
        StrColCap(16) = "TIN_No"
        StrColCap(17) = "Web Sit"
        StrColCap(18) = "Remarks"
        StrColCap(19) = "Banner"
        StrColCap(20) = "Active"

        StrColCap(21) = "mailpassword"
        StrColCap(22) = "SMTPServer"
        StrColCap(23) = "SMTPPort"
        StrColCap(24) = "SSLRequired"
        StrColCap(25) = "CCRequired"
        StrColCap(26) = "CCEmailId"

        StrColCap(27) = "Bank"
        StrColCap(28) = "IFSC"
        StrColCap(29) = "AccNo"
        StrColCap(30) = "PanNo"
        StrColCap(31) = "IssueDate"
        StrColCap(32) = "ExpiryDate"
        StrColCap(33) = "Bank_Id"
        StrColCap(34) = "Customer_Name"
        StrColCap(35) = "SwiftCode"
        StrColCap(36) = "MICRCode"
        StrColCap(37) = "StateCode"
        StrColCap(38) = "StateId"
        StrColCap(39) = "Prefix"
        StrColCap(40) = "DrugLicense"

        StrColCap(41) = "E_invoice_username"
        StrColCap(42) = "E_invoice_password"

        StrColCap(43) = "UdhayamRegNo"
        StrColCap(44) = "Suffix"

        ' Only Company Name (300) and Company Code (150) get a nonzero width. The other 43 columns
        ' are set to 0, so they are still fetched and read back below but given no display width.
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

        ' Bank details come from a left outer join of ELMEVEX_CUSTOMER_MST on Bank_ID, so a
        ' company with no matching row still appears and isnull turns its bank columns into ''.
        ' Style 103 turns IssueDate and ExpiryDate into ten-character day/month/year text.
        HelpQry = " select CM.Company_Id,CM.Company_Name,CM.Company_Code,CM.Contact_Person,CM.Address1,CM.Address2,CM.Area_Code,CM.City,CM.Zip_Code,CM.State,CM.Country,CM.Phone,CM.Fax,CM.EmailId,CM.TNGST,CM.CST,CM.TIN_No,CM.WebSit,CM.Remarks,CM.Banner,CM.Active, " &
            " CM.mailpassword,CM.SMTPServer,CM.SMTPPort,CM.SSLRequired,CM.CCRequired,CM.CCEmailId," &
            "isnull(BM.AccBranch,'') as AccBranch,isnull(BM.IFSCCode,'') as IFSCCode,isnull(cm.AccNo,'') as AccNo,CM.PanNo,convert(varchar(10),CM.IssueDate,103) as IssueDate,convert(varchar(10),CM.ExpiryDate,103) as ExpiryDate,CM.Bank_ID,isnull(BM.Customer_Name,'') as Customer_Name,isnull(BM.SwiftCode,'') as SwiftCode,isnull(BM.MICRCode,'') as MICRCode,CM.StateCode ,CM.StateId ,CM.Prefix,cm.DrugLicense,E_invoice_username,E_invoice_password," &
            "UdhayamRegNo,Suffix from ELMEVEX_COMPANY_MST as CM left outer join ELMEVEX_CUSTOMER_MST BM on CM.Bank_ID=BM.Customer_Id where 1=1 "
        ' StrCond lands directly after "where 1=1 ", so it must start with AND. For example, " and
        ' CM.Company_Id = 5" yields "where 1=1  and CM.Company_Id = 5 Order by CM.Company_Id
        ' Desc". An empty StrCond leaves every company listed.
        HelpQry = HelpQry & StrCond
        ' The highest Company_Id comes first.
        HelpQry = HelpQry & " Order by CM.Company_Id Desc"


        Dim objHelp As frmHelp
        Dim ELMEVEX_Company As ELMEVEX_CompanyType
        objHelp = New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Either way the form is
        ' disposed, and HelpDT is then read as it stands.
        If objHelp.PopulateControls(1, "Company Help", 1, Trim(StrDefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()
        Try
            ' With zero rows nothing is assigned, so the default structure is returned with Ret
            ' False.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before any field is read. If a later conversion throws, the Catch
                ' below resets this structure, so it comes back with Ret False and every field at
                ' its default.
                ELMEVEX_Company.Ret = True
                ' Columns not wrapped in isnull in the query can hold DBNull; appending "" reads
                ' it as empty.
                ELMEVEX_Company.Company_Id = Val(HelpDT.Rows(0)("Company_Id"))
                ELMEVEX_Company.Company_Name = Trim(HelpDT.Rows(0)("Company_Name"))
                ' Val keeps the leading number of the text, so "0012" becomes 12, and empty or
                ' DBNull text becomes 0.
                ELMEVEX_Company.Company_Code = Val(HelpDT.Rows(0)("Company_Code") & "")
                ELMEVEX_Company.Contact_Person = Trim(HelpDT.Rows(0)("Contact_Person") & "")
                ELMEVEX_Company.Address1 = Trim(HelpDT.Rows(0)("Address1") & "")
                ELMEVEX_Company.Address2 = Trim(HelpDT.Rows(0)("Address2") & "")
                ELMEVEX_Company.Area_Code = Trim(HelpDT.Rows(0)("Area_Code") & "")
                ELMEVEX_Company.City = Trim(HelpDT.Rows(0)("City") & "")
                ELMEVEX_Company.Zip_Code = Trim(HelpDT.Rows(0)("Zip_Code") & "")
                ELMEVEX_Company.State = Trim(HelpDT.Rows(0)("State") & "")
                ELMEVEX_Company.Country = Trim(HelpDT.Rows(0)("Country") & "")
                ELMEVEX_Company.Phone = Trim(HelpDT.Rows(0)("Phone") & "")
                ELMEVEX_Company.Fax = Trim(HelpDT.Rows(0)("Fax") & "")
                ELMEVEX_Company.EmailId = Trim(HelpDT.Rows(0)("EmailId") & "")
                ELMEVEX_Company.TNGST = Trim(HelpDT.Rows(0)("TNGST") & "")
                ELMEVEX_Company.CST = Trim(HelpDT.Rows(0)("CST") & "")
                ELMEVEX_Company.TIN_No = Trim(HelpDT.Rows(0)("TIN_No") & "")
                ELMEVEX_Company.WebSit = Trim(HelpDT.Rows(0)("WebSit") & "")
                ELMEVEX_Company.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                ELMEVEX_Company.Banner = Trim(HelpDT.Rows(0)("Banner") & "")
                ELMEVEX_Company.Active = Trim(HelpDT.Rows(0)("Active") & "")


                ELMEVEX_Company.mailpassword = Trim(HelpDT.Rows(0)("mailpassword") & "")
                ELMEVEX_Company.SMTPServer = Trim(HelpDT.Rows(0)("SMTPServer") & "")
                ELMEVEX_Company.SMTPPort = Trim(HelpDT.Rows(0)("SMTPPort") & "")
                ' AndAlso skips the comparison with True when the column is DBNull, which reads as
                ' "". The value is then 1 only for True, and 0 for False or DBNull.
                ELMEVEX_Company.SSLRequired = Val(IIf((HelpDT.Rows(0)("SSLRequired") & "") <> "" AndAlso HelpDT.Rows(0)("SSLRequired") = True, 1, 0))
                ELMEVEX_Company.CCRequired = Val(IIf((HelpDT.Rows(0)("CCRequired") & "") <> "" AndAlso HelpDT.Rows(0)("CCRequired") = True, 1, 0))
                ELMEVEX_Company.CCEmailId = Trim(HelpDT.Rows(0)("CCEmailId") & "")

                ' AccBranch, IFSCCode, AccNo, Customer_Name, SwiftCode and MICRCode are wrapped in
                ' isnull in the query, so they are read without appending "".
                ELMEVEX_Company.Bank = Trim(HelpDT.Rows(0)("AccBranch"))
                ELMEVEX_Company.IFSC = Trim(HelpDT.Rows(0)("IFSCCode"))
                ELMEVEX_Company.AccNo = Trim(HelpDT.Rows(0)("AccNo"))
                ELMEVEX_Company.PanNo = Trim(HelpDT.Rows(0)("PanNo") & "")
                ' The date arrives as text already formatted by the query, so it is copied as a
                ' string and not parsed here.
                ELMEVEX_Company.IssueDate = Trim(HelpDT.Rows(0)("IssueDate") & "")
                ELMEVEX_Company.ExpiryDate = Trim(HelpDT.Rows(0)("ExpiryDate") & "")
                ' A company with a null Bank_ID reads as 0 here, and its bank fields above are
                ' empty because the join found no row.
                ELMEVEX_Company.Bank_ID = Val(HelpDT.Rows(0)("Bank_ID") & "")
                ' Bank_Name is filled from the joined customer row's Customer_Name, not from a
                ' column of the company table.
                ELMEVEX_Company.Bank_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_Company.SwiftCode = Trim(HelpDT.Rows(0)("SwiftCode"))
                ELMEVEX_Company.MICRCode = Trim(HelpDT.Rows(0)("MICRCode"))

                ELMEVEX_Company.StateCode = Trim(HelpDT.Rows(0)("StateCode") & "")
                ELMEVEX_Company.StateId = Val(HelpDT.Rows(0)("StateId") & "")
                ELMEVEX_Company.Prefix = Trim(HelpDT.Rows(0)("Prefix") & "")
                ELMEVEX_Company.DrugLicense = Trim(HelpDT.Rows(0)("DrugLicense") & "")
                ELMEVEX_Company.E_invoice_username = Trim(HelpDT.Rows(0)("E_invoice_username") & "")
                ELMEVEX_Company.E_invoice_password = Trim(HelpDT.Rows(0)("E_invoice_password") & "")

                ELMEVEX_Company.UdhayamRegNo = Trim(HelpDT.Rows(0)("UdhayamRegNo") & "")
                ELMEVEX_Company.Suffix = Trim(HelpDT.Rows(0)("Suffix") & "")
            End If
        Catch ex As Exception
            ' The exception is shown to the user and not rethrown, and an empty structure is
            ' returned.
            MsgBox(ex.ToString)
            ELMEVEX_Company = New ELMEVEX_CompanyType
        End Try
        ' The caller gets Ret True with all fields filled, or Ret False either from an empty
        ' HelpDT or from the reset in the Catch.
        Return ELMEVEX_Company
    End Function
#End Region

#Region "CustomerQuotationHelp"


#Region "CRMQuotationHelp"
    Public Function ELMEVEX_CRMcusQuotationHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CRMQuotation
        ' The bound of 17 gives 18 slots. Indexes 0 to 16 line up with the 17 columns the query
        ' selects, in order.
        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)
        StrColName(0) = "COMPANY_ID"
        StrColName(1) = "BRANCH_ID"
        StrColName(2) = "CUSTOMER_NAME"
        StrColName(3) = "CONTACT_PERSON"
        StrColName(4) = "ADDRESS1"
        StrColName(5) = "ADDRESS2"
        StrColName(6) = "PINCODE"
        StrColName(7) = "CITY"
        StrColName(8) = "STATE_ID"
        StrColName(9) = "STATE_CODE"
        StrColName(10) = "STATE_NAME"
        StrColName(11) = "COUNTRY"
        StrColName(12) = "EMAIL_ID"
        StrColName(13) = "PHONE"
        StrColName(14) = "MOBILE"
        StrColName(15) = "QUOTATION_STATUS"
        StrColName(16) = "QUOTATION_ID"


        StrColCap(0) = "COMPANY_ID"
        StrColCap(1) = "BRANCH_ID"
        StrColCap(2) = "CUSTOMER_NAME"
        StrColCap(3) = "CONTACT_PERSON"
        StrColCap(4) = "ADDRESS1"
        StrColCap(5) = "ADDRESS2"
        StrColCap(6) = "PINCODE"

        StrColCap(8) = "STATE_ID"
        StrColCap(9) = "STATE_CODE"
        StrColCap(10) = "STATE_NAME"
        StrColCap(11) = "COUNTRY"
        StrColCap(12) = "EMAIL_ID"
        StrColCap(13) = "PHONE"
        StrColCap(14) = "MOBILE"
        StrColCap(15) = "QUOTATION_STATUS"
        StrColCap(16) = "QUOTATION_ID"

        ' Only CUSTOMER_NAME (175), ADDRESS1 (100), PHONE (75) and MOBILE (75) are given a nonzero
        ' width. The remaining columns are set to 0 but are still read back below.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 175
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 75
        StrColWidth(14) = 75
        StrColWidth(15) = 0
        StrColWidth(16) = 0

        ' Distinct collapses only rows whose selected values are identical. QUOTATION_ID is in the
        ' list, so rows for different quotations are kept apart even when the customer details
        ' match.
        HelpQry = "Select Distinct PH.COMPANY_ID,PH.BRANCH_ID,PH.CUSTOMER_NAME as Customer_Name,PH.CONTACT_PERSON as CONTACT_PERSON,PH.ADDRESS1, PH.ADDRESS2, " &
            "PH.PINCODE, PH.CITY, PH.STATE_ID, PH.STATE_CODE, PH.STATE_NAME," &
            "PH.COUNTRY, PH.EMAIL_ID, PH.PHONE, PH.MOBILE,PH.QUOTATION_STATUS,PH.QUOTATION_ID " &
            "FROM ELMEVEX_CRM_QUOTATION_HEADER as PH where 1=1"
        ' Unlike the company query, "where 1=1" has no trailing space, so StrCond must begin with
        ' a space. For example, " and PH.COMPANY_ID = 1" yields "where 1=1 and PH.COMPANY_ID = 1
        ' Order by QUOTATION_ID Desc".
        HelpQry = HelpQry & StrCond
        ' The highest QUOTATION_ID comes first.
        HelpQry = HelpQry & " Order by QUOTATION_ID Desc"


        Dim objHelp As frmHelp
        Dim ELMEVEX_CRMQuotation__ As ELMEVEX_CRMQuotation
        objHelp = New frmHelp
        ' As in the company lookup, the dialog opens only when PopulateControls returns True. The
        ' form is disposed before HelpDT is read.
        If objHelp.PopulateControls(2, "CRM Quotation", 1, Trim(StrDefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()
        Try
            ' When no row is present, the structure keeps its defaults, with Ret False and every
            ' field empty or 0.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the fields. An exception in any conversion below makes the
                ' Catch return an empty structure with Ret False.
                ELMEVEX_CRMQuotation__.Ret = True
                ' Val turns the id columns into numbers, and text it cannot read as a number gives
                ' 0.
                ELMEVEX_CRMQuotation__.COMPANY_ID = Val(HelpDT.Rows(0)("COMPANY_ID"))
                ELMEVEX_CRMQuotation__.Branch_Id = Val(HelpDT.Rows(0)("BRANCH_ID"))
                ELMEVEX_CRMQuotation__.Customer_Name = Trim(HelpDT.Rows(0)("CUSTOMER_NAME"))
                ELMEVEX_CRMQuotation__.Conectperson = Trim(HelpDT.Rows(0)("CONTACT_PERSON"))
                ELMEVEX_CRMQuotation__.Add1 = Trim(HelpDT.Rows(0)("ADDRESS1"))
                ELMEVEX_CRMQuotation__.Add2 = Trim(HelpDT.Rows(0)("ADDRESS2"))
                ELMEVEX_CRMQuotation__.pincode = Trim(HelpDT.Rows(0)("PINCODE"))
                ELMEVEX_CRMQuotation__.City = Trim(HelpDT.Rows(0)("CITY"))
                ELMEVEX_CRMQuotation__.sTATEID = Val(HelpDT.Rows(0)("STATE_ID"))
                ' Val reads an empty or non-numeric STATE_CODE as 0, as STATE_ID above.
                ELMEVEX_CRMQuotation__.sTATE_cODE = Val(HelpDT.Rows(0)("STATE_CODE"))
                ELMEVEX_CRMQuotation__.sTATE_NAME = Trim(HelpDT.Rows(0)("STATE_NAME"))
                ELMEVEX_CRMQuotation__.Country = Trim(HelpDT.Rows(0)("COUNTRY"))
                ELMEVEX_CRMQuotation__.Emaild = Trim(HelpDT.Rows(0)("EMAIL_ID"))
                ELMEVEX_CRMQuotation__.Phno = Trim(HelpDT.Rows(0)("PHONE"))
                ELMEVEX_CRMQuotation__.MobNo = Trim(HelpDT.Rows(0)("MOBILE"))
                ELMEVEX_CRMQuotation__.QUOTATION_STATUS = Trim(HelpDT.Rows(0)("QUOTATION_STATUS"))
                ' CRMQuotation_Id is the numeric key callers can use to reload the chosen
                ' quotation header.
                ELMEVEX_CRMQuotation__.CRMQuotation_Id = Val(HelpDT.Rows(0)("QUOTATION_ID"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ELMEVEX_CRMQuotation__ = New ELMEVEX_CRMQuotation
        End Try
        ' The result is either the filled row with Ret True or a default structure with Ret False.
        Return ELMEVEX_CRMQuotation__
    End Function
#End Region

#End Region
#End Region

End Class
#End Region
End Namespace
