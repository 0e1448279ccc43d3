' Shows a modal lookup dialog over customer ledger records, captioned here for cess ledgers, and
' returns the first row of the result as an ELMEVEX_CustomerType. The single function works
' through class-level state rather than arguments. It fills the StrColName, StrColCap and
' StrColWidth arrays and builds the HelpQry text before frmHelp is created. After the dialog is
' disposed, it reads the chosen record from HelpDT. Callers narrow or reorder the list through raw
' SQL fragments passed in StrCond and orderby.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports system.data.sqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog. StrCond is appended to the WHERE clause
    ''' unchanged, so a non-empty value must begin with a connector such as " and ". orderby is
    ''' placed directly before " Customer_Name asc", so a non-empty value must end with a comma. For
    ''' example, "tc.Type desc," yields "Order by tc.Type desc, Customer_Name asc". Ret becomes True
    ''' only when HelpDT has a row and every field copies without an exception.
    ''' </summary>
    Function ELMEVEX_CustomerHelp_Cess(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal orderby As String = "") As ELMEVEX_CustomerType
        ' New Object(51) creates 52 slots, indexes 0 to 51, and the code fills 0 to 50. Slot 51
        ' stays Nothing in all three arrays. The three arrays are parallel: the same index
        ' describes the same column by name, caption and width.
        StrColName = New Object(51) {}
        StrColCap = New Object(51) {}
        StrColWidth = New Object(51) {}
        ' These names match the column aliases in HelpQry one for one and in the same order.
        ' Adding or removing a selected column means changing the query, this array, StrColCap and
        ' StrColWidth together.
        StrColName(0) = "Customer_Id"
        StrColName(1) = "Customer_Code"
        StrColName(2) = "Customer_Name"
        StrColName(3) = "Contact_Person"
        StrColName(4) = "Type"
        StrColName(5) = "Address1"
        StrColName(6) = "Address2"
        StrColName(7) = "Area_Code"
        StrColName(8) = "City"
        StrColName(9) = "Zip_Code"
        StrColName(10) = "State"
        StrColName(11) = "Country"
        StrColName(12) = "Phone"
        StrColName(13) = "Fax"
        StrColName(14) = "EmailId"
        StrColName(15) = "TIN_No"
        StrColName(16) = "Exceed_Days"
        StrColName(17) = "Company_Id"
        StrColName(18) = "Common"
        StrColName(19) = "Active"
        StrColName(20) = "AccountsMailId"
        StrColName(21) = "PurchaseMailId"
        StrColName(22) = "ZeroSales"
        StrColName(23) = "Group_Id"
        StrColName(24) = "GroupName"
        StrColName(25) = "Under_GrpName"
        StrColName(26) = "OpeningBal"
        StrColName(27) = "PANNo"
        StrColName(28) = "STNo"
        StrColName(29) = "GSTNo"
        StrColName(30) = "OpeningDate"
        StrColName(31) = "AccNo"
        StrColName(32) = "AccBranch"
        StrColName(33) = "IFSCCode"
        StrColName(34) = "MICRCode"
        StrColName(35) = "SwiftCode"
        StrColName(36) = "Promotional"
        StrColName(37) = "CreditLimit"
        StrColName(38) = "IssueDate"
        StrColName(39) = "ExpiryDate"
        StrColName(40) = "Bank"
        StrColName(41) = "OpenBalType"
        StrColName(42) = "TaxType"
        StrColName(43) = "TaxPer"
        StrColName(44) = "cusInitial"
        StrColName(45) = "WalkIN"
        StrColName(46) = "TaxCat"
        StrColName(47) = "RegisterType"
        StrColName(48) = "StateId"
        StrColName(49) = "CountryId"
        StrColName(50) = "StateCode"

        ' Captions mostly repeat the column names. Index 0 and index 2 are shown as "Ledger_Id"
        ' and "Ledger", and the two dates get spaced captions.
        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "Code"
        StrColCap(2) = "Ledger"
        StrColCap(3) = "Contact_Person"
        StrColCap(4) = "Type"
        StrColCap(5) = "Address1"
        StrColCap(6) = "Address2"
        StrColCap(7) = "Area_Code"
        StrColCap(8) = "City"
        StrColCap(9) = "Zip_Code"
        StrColCap(10) = "State"
        StrColCap(11) = "Country"
        StrColCap(12) = "Phone"
        StrColCap(13) = "Fax"
        StrColCap(14) = "EmailId"
        StrColCap(15) = "TIN_No"
        StrColCap(16) = "Exceed_Days"
        StrColCap(17) = "Company_Id"
        StrColCap(18) = "Common"
        StrColCap(19) = "Active"
        StrColCap(20) = "AccountsMailId"
        StrColCap(21) = "PurchaseMailId"
        StrColCap(22) = "ZeroSales"
        StrColCap(23) = "Group_Id"
        StrColCap(24) = "GroupName"
        StrColCap(25) = "Under_GrpName"
        StrColCap(26) = "OpeningBal"
        StrColCap(27) = "PANNo"
        StrColCap(28) = "STNo"
        StrColCap(29) = "GSTNo"
        StrColCap(30) = "OpeningDate"
        StrColCap(31) = "AccNo"
        StrColCap(32) = "AccBranch"
        StrColCap(33) = "IFSCCode"
        StrColCap(34) = "MICRCode"
        StrColCap(35) = "SwiftCode"
        StrColCap(36) = "Promotional"
        StrColCap(37) = "CreditLimit"
        StrColCap(38) = "Issue Date"
        StrColCap(39) = "Expiry Date"
        StrColCap(40) = "Bank"
        StrColCap(41) = "OpenBalType"
        StrColCap(42) = "TaxType"
        StrColCap(43) = "TaxPer"
        StrColCap(44) = "cusInitial"
        StrColCap(45) = "WalkIN"
        StrColCap(46) = "TaxCat"
        StrColCap(47) = "RegisterType"
        StrColCap(48) = "StateId"
        StrColCap(49) = "CountryId"
        StrColCap(50) = "StateCode"


        ' Only two entries are nonzero: index 2 (Customer_Name, 300) and index 43 (TaxPer, 80).
        ' Every other column gets width 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 300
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
        StrColWidth(43) = 80
        StrColWidth(44) = 0
        StrColWidth(45) = 0
        StrColWidth(46) = 0
        StrColWidth(47) = 0
        StrColWidth(48) = 0
        StrColWidth(49) = 0
        StrColWidth(50) = 0

        ' The left outer join keeps customers whose Group_Id has no match in V_AccGrpMst. For
        ' those rows, GroupName and Under_GrpName come back as NULL. The three dates are converted
        ' with SQL Server style 103, so they arrive as dd/mm/yyyy text rather than date values.
        ' "where 1=1" lets StrCond be appended without checking whether a condition already
        ' exists.
        HelpQry = " select tc.Customer_Id,tc.Customer_Code," &
           "tc.Customer_Name ,tc.Contact_Person,tc.Type,tc.Address1,tc.Address2,tc.Area_Code,tc.City, " &
           " tc.Zip_Code,tc.State,tc.Country,tc.Phone,tc.Fax,tc.EmailId,tc.TIN_No,tc.Exceed_Days,tc.Company_Id,tc.Common,tc.Active,tc.AccountsMailId,tc.PurchaseMailId,tc.ZeroSales,tc.Group_Id,GroupName,Under_GrpName,tc.OpeningBal,tc.PANNo,tc.STNo,tc.GSTNo,Convert(varchar(10),tc.OpeningDate,103) as OpeningDate,tc.AccNo,tc.AccBranch,tc.IFSCCode,tc.MICRCode,tc.SwiftCode,tc.Promotional,tc.CreditLimit,Convert(varchar(10),tc.IssueDate,103) as IssueDate,Convert(varchar(10),tc.ExpiryDate,103) as ExpiryDate,bank ,tc.OpenBalType,tc.TaxType,tc.TaxPer,tc.cusInitial,tc.WalkIN,tc.TaxCat,tc.RegisterType,tc.StateId,tc.CountryId,tc.StateCode from ELMEVEX_CUSTOMER_MST tc Left outer join V_AccGrpMst as G on(tc.Group_Id=G.Group_Id) " &
           " where 1=1 "
        ' An empty StrCond leaves the query unfiltered apart from the always-true condition.
        HelpQry = HelpQry & StrCond
        ' With an empty orderby, the clause becomes "Order by  Customer_Name asc". The double
        ' space is harmless to SQL Server.
        HelpQry = HelpQry & " Order by " & orderby & " Customer_Name asc"

        ' The form is created only after HelpQry and the column arrays are set.
        Dim objCustomerHelp As New frmHelp
        ' ShowDialog runs only when PopulateControls returns True. Otherwise, the code still falls
        ' through and reads whatever HelpDT holds.
        If objCustomerHelp.PopulateControls(43, "Cess Ledger Help", 1, VB.Trim(StrDefText), True) = True Then
            objCustomerHelp.ShowDialog()
        End If
        ' The dialog is disposed before HelpDT is read, so the result must come from the
        ' class-level table rather than from the form.
        objCustomerHelp.Dispose()

        ' Any exception while reading the row shows its full text in a message box and sets Ret to
        ' False. Fields assigned before the failing line keep their copied values.
        Try
            ' If HelpDT has no rows, nothing is assigned and Ret is left at its initial value. If
            ' HelpDT is Nothing, the Count access throws and is handled by the Catch.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_CustomerHelp_Cess.Ret = True
                ' Only the first row is used, whatever HelpDT contains.
                ELMEVEX_CustomerHelp_Cess.Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                ' Unlike the following lines, Customer_Name is trimmed without the & "" guard. A
                ' NULL name therefore fails the string conversion and ends in the Catch with Ret
                ' False.
                ELMEVEX_CustomerHelp_Cess.Customer_Name = VB.Trim(HelpDT.Rows(0).Item("Customer_Name"))
                ' Concatenating & "" turns a DBNull cell into an empty string before Trim. Without
                ' it, a NULL column would throw instead of giving "".
                ELMEVEX_CustomerHelp_Cess.Customer_Code = VB.Trim(HelpDT.Rows(0).Item("Customer_Code") & "")
                ELMEVEX_CustomerHelp_Cess.Contact_Person = VB.Trim(HelpDT.Rows(0).Item("Contact_Person") & "")
                ELMEVEX_CustomerHelp_Cess.Type = VB.Trim(HelpDT.Rows(0).Item("Type") & "")
                ELMEVEX_CustomerHelp_Cess.Address1 = VB.Trim(HelpDT.Rows(0).Item("Address1") & "")
                ELMEVEX_CustomerHelp_Cess.Address2 = VB.Trim(HelpDT.Rows(0).Item("Address2") & "")
                ELMEVEX_CustomerHelp_Cess.Area_Code = VB.Trim(HelpDT.Rows(0).Item("Area_Code") & "")
                ELMEVEX_CustomerHelp_Cess.City = VB.Trim(HelpDT.Rows(0).Item("City") & "")
                ELMEVEX_CustomerHelp_Cess.Zip_Code = VB.Trim(HelpDT.Rows(0).Item("Zip_Code") & "")
                ELMEVEX_CustomerHelp_Cess.State = VB.Trim(HelpDT.Rows(0).Item("State") & "")
                ELMEVEX_CustomerHelp_Cess.Country = VB.Trim(HelpDT.Rows(0).Item("Country") & "")
                ELMEVEX_CustomerHelp_Cess.Phone = VB.Trim(HelpDT.Rows(0).Item("Phone") & "")
                ELMEVEX_CustomerHelp_Cess.Fax = VB.Trim(HelpDT.Rows(0).Item("Fax") & "")
                ELMEVEX_CustomerHelp_Cess.EmailId = VB.Trim(HelpDT.Rows(0).Item("EmailId") & "")
                ' Source and destination names differ here: the AccountsMailId and PurchaseMailId
                ' columns fill the AccountsEmailId and PurchaseEmailId members.
                ELMEVEX_CustomerHelp_Cess.AccountsEmailId = VB.Trim(HelpDT.Rows(0).Item("AccountsMailId") & "")
                ELMEVEX_CustomerHelp_Cess.PurchaseEmailId = VB.Trim(HelpDT.Rows(0).Item("PurchaseMailId") & "")
                ELMEVEX_CustomerHelp_Cess.TIN_No = VB.Trim(HelpDT.Rows(0).Item("TIN_No") & "")
                ' Val reads the leading number of the string and returns 0 for an empty string. A
                ' NULL Exceed_Days, Company_Id, Group_Id or similar numeric column therefore
                ' becomes 0.
                ELMEVEX_CustomerHelp_Cess.Exceed_Days = Val(HelpDT.Rows(0).Item("Exceed_Days") & "")
                ELMEVEX_CustomerHelp_Cess.Company_Id = Val(HelpDT.Rows(0).Item("Company_Id") & "")
                ELMEVEX_CustomerHelp_Cess.Common = VB.Trim(HelpDT.Rows(0).Item("Common") & "")
                ELMEVEX_CustomerHelp_Cess.Active = VB.Trim(HelpDT.Rows(0).Item("Active") & "")
                ' ZeroSales is compared as a boolean and stored as 1 or 0. Every value other than
                ' True, including False, takes the 0 branch.
                If HelpDT.Rows(0).Item("ZeroSales") = True Then
                    ELMEVEX_CustomerHelp_Cess.ZeroSales = Val(1)
                Else
                    ELMEVEX_CustomerHelp_Cess.ZeroSales = Val(0)
                End If
                ELMEVEX_CustomerHelp_Cess.Group_Id = Val(HelpDT.Rows(0).Item("Group_Id") & "")
                ' These two values come from the joined view and are empty for customers with no
                ' matching group.
                ELMEVEX_CustomerHelp_Cess.GroupName = VB.Trim(HelpDT.Rows(0).Item("GroupName") & "")
                ELMEVEX_CustomerHelp_Cess.Under_GrpName = VB.Trim(HelpDT.Rows(0).Item("Under_GrpName") & "")
                ELMEVEX_CustomerHelp_Cess.OpeningBal = Val(HelpDT.Rows(0).Item("OpeningBal") & "")
                ELMEVEX_CustomerHelp_Cess.PANNo = VB.Trim(HelpDT.Rows(0).Item("PANNo") & "")
                ELMEVEX_CustomerHelp_Cess.STNo = VB.Trim(HelpDT.Rows(0).Item("STNo") & "")
                ELMEVEX_CustomerHelp_Cess.GSTNo = VB.Trim(HelpDT.Rows(0).Item("GSTNo") & "")
                ' OpeningDate, IssueDate and ExpiryDate stay as dd/mm/yyyy strings from the style
                ' 103 conversion in the query. They are not parsed into dates.
                ELMEVEX_CustomerHelp_Cess.OpeningDate = VB.Trim(HelpDT.Rows(0).Item("OpeningDate") & "")

                ELMEVEX_CustomerHelp_Cess.AccNo = VB.Trim(HelpDT.Rows(0).Item("AccNo") & "")
                ELMEVEX_CustomerHelp_Cess.AccBranch = VB.Trim(HelpDT.Rows(0).Item("AccBranch") & "")
                ELMEVEX_CustomerHelp_Cess.IFSCCode = VB.Trim(HelpDT.Rows(0).Item("IFSCCode") & "")
                ELMEVEX_CustomerHelp_Cess.MICRCode = VB.Trim(HelpDT.Rows(0).Item("MICRCode") & "")
                ELMEVEX_CustomerHelp_Cess.SwiftCode = VB.Trim(HelpDT.Rows(0).Item("SwiftCode") & "")
                ELMEVEX_CustomerHelp_Cess.Promotional = VB.Trim(HelpDT.Rows(0).Item("Promotional") & "")
                ELMEVEX_CustomerHelp_Cess.CreditLimit = Val(HelpDT.Rows(0).Item("CreditLimit") & "")
                ELMEVEX_CustomerHelp_Cess.IssueDate = VB.Trim(HelpDT.Rows(0).Item("IssueDate") & "")
                ELMEVEX_CustomerHelp_Cess.ExpiryDate = VB.Trim(HelpDT.Rows(0).Item("ExpiryDate") & "")
                ' The query selects the column as "bank". DataRow lookup by name ignores case when
                ' no other column differs only in case, so "Bank" resolves to it.
                ELMEVEX_CustomerHelp_Cess.Bank = VB.Trim(HelpDT.Rows(0).Item("Bank") & "")

                ELMEVEX_CustomerHelp_Cess.OpenBalType = VB.Trim(HelpDT.Rows(0).Item("OpenBalType") & "")
                ' The cusInitial column is copied into the Prefix member, and RegisterType below
                ' goes into RegType.
                ELMEVEX_CustomerHelp_Cess.Prefix = VB.Trim(HelpDT.Rows(0).Item("cusInitial") & "")
                ELMEVEX_CustomerHelp_Cess.TaxType = VB.Trim(HelpDT.Rows(0).Item("TaxType") & "")
                ELMEVEX_CustomerHelp_Cess.TaxPer = Val(HelpDT.Rows(0).Item("TaxPer") & "")
                ELMEVEX_CustomerHelp_Cess.WalkIN = VB.Trim(HelpDT.Rows(0).Item("WalkIN") & "")
                ELMEVEX_CustomerHelp_Cess.TaxCat = VB.Trim(HelpDT.Rows(0).Item("TaxCat") & "")
                ELMEVEX_CustomerHelp_Cess.RegType = VB.Trim(HelpDT.Rows(0).Item("RegisterType") & "")

                ' StateId and CountryId become 0 when NULL, whereas StateCode stays text and
                ' becomes "".
                ELMEVEX_CustomerHelp_Cess.StateId = Val(HelpDT.Rows(0).Item("StateId") & "")
                ELMEVEX_CustomerHelp_Cess.CountryId = Val(HelpDT.Rows(0).Item("CountryId") & "")
                ELMEVEX_CustomerHelp_Cess.StateCode = VB.Trim(HelpDT.Rows(0).Item("StateCode") & "")
            End If
        Catch ex As Exception

            ' ex.ToString includes the stack trace, not only the message.
            MsgBox(ex.ToString)
            ELMEVEX_CustomerHelp_Cess.Ret = False
        End Try
    End Function


End Class
End Namespace
