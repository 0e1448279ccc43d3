' Opens customer and ledger lookup dialogs and turns the rows picked in them into typed result
' records. Each function fills the shared column-name, caption and width arrays and the HelpQry
' SQL text. It then creates a help form, shows it only if PopulateControls returns True, disposes
' it, and only afterwards copies rows out of HelpDT. Because this state is shared, the arrays and
' query must be set before the form is built, and HelpDT must be read after the dialog closes. The
' multi-select function returns parallel arrays covering every row, while the other two read only
' the first row.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Multi-select ledger lookup. It returns one array slot per row left in HelpDT, so index i of
    ''' every array describes the same customer. StrCond is appended to the WHERE clause exactly as
    ''' given, so the caller must supply its own leading " and ".
    ''' </summary>
    Public Function ELMEVEX_CustomerHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CustomerTypeMulti
        ' The three arrays are sized together and must stay the same length. Slots 0 to 40 line up
        ' one for one with the 41 columns selected in HelpQry below.
        ReDim StrColName(41)
        ReDim StrColCap(41)
        ReDim StrColWidth(41)
        ' Names in StrColName match the select list's column names or aliases, including
        ' OpeningDate, IssueDate and ExpiryDate, which are aliased after conversion.
        StrColName(0) = "Customer_Id"
        StrColName(1) = "Customer_Name"
        StrColName(2) = "Customer_Code"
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

        ' Captions differ from the column names only at slots 0 and 1, which the dialog shows as
        ' Ledger_Id and Ledger, and at slots 38 and 39, which gain a space.
        StrColCap(0) = "Ledger_Id"
        StrColCap(1) = "Ledger"
        StrColCap(2) = "Customer_Code"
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
        ' Only the first four columns get a non-zero width. Every column from Type onward is
        ' fetched with width 0, so its values still reach HelpDT and the result record without
        ' taking visible width.
        StrColWidth(0) = 20
        StrColWidth(1) = 300
        StrColWidth(2) = 6
        StrColWidth(3) = 150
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
        ' The tc alias picks Type, Active and Group_Id from the customer table, because the joined
        ' group view also supplies columns by those names.
        HelpQry = " select Customer_Id,Customer_Name ,Customer_Code,Contact_Person,tc.Type,Address1,Address2,Area_Code,City, " & _
                    " Zip_Code,State,Country,Phone,Fax,EmailId,TIN_No,Exceed_Days,Company_Id,Common,tc.Active,AccountsMailId,PurchaseMailId,ZeroSales,tc.Group_Id,GroupName,Under_GrpName,OpeningBal,PANNo,STNo,GSTNo,"
        ' SQL Server style 103 turns each date into dd/mm/yyyy text of at most 10 characters, so
        ' the date fields in the result are strings rather than dates. The left join keeps
        ' customers whose Group_Id has no match in V_AccGrpMst, and their GroupName and
        ' Under_GrpName come back null. "where 1=1" lets any condition be appended with a plain "
        ' and ...".
        HelpQry += "Convert(varchar(10),OpeningDate,103) as OpeningDate,AccNo,AccBranch,IFSCCode,MICRCode,SwiftCode,Promotional,CreditLimit,Convert(varchar(10),IssueDate,103) as IssueDate,Convert(varchar(10),ExpiryDate,103) as ExpiryDate,bank " & _
                    " from ELMEVEX_CUSTOMER_MST tc Left outer join V_AccGrpMst as G on(tc.Group_Id=G.Group_Id) " & _
                    " where 1=1 "
        HelpQry += StrCond
        HelpQry += " Order by Customer_Name asc" '--03-06-2017
        Dim frmHelpmulti As New frmHelpmulti
        ' The dialog is shown only when PopulateControls reports success. The form is disposed
        ' either way, and HelpDT is read afterwards regardless.
        If frmHelpmulti.PopulateControls(1, "Ledger Help", 1, Trim(StrDefText)) Then
            frmHelpmulti.ShowDialog()
        End If
        frmHelpmulti.Dispose()
        Try
            Dim i As Integer
            ' With no rows, none of the arrays are allocated and Ret is left unset.
            If HelpDT.Rows.Count <> 0 Then
                ' Each array is sized to the row count minus one because ReDim takes the upper
                ' bound. For example, 3 picked rows give bounds 0 to 2.
                ReDim ELMEVEX_CustomerHelpMulti.Customer_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Customer_Name(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Customer_Code(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Contact_Person(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Type(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Address1(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Address2(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Area_Code(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.City(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Zip_Code(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.State(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Country(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Phone(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Fax(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.EmailId(HelpDT.Rows.Count - 1)
                ' AccountsEmailId and PurchaseEmailId are filled from the AccountsMailId and
                ' PurchaseMailId columns.
                ReDim ELMEVEX_CustomerHelpMulti.AccountsEmailId(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.PurchaseEmailId(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.TIN_No(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Exceed_Days(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Company_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Common(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Active(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.ZeroSales(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Group_Id(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.GroupName(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Under_GrpName(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.OpeningBal(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.PANNo(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.STNo(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.GSTNo(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.OpeningDate(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.AccNo(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.AccBranch(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.IFSCCode(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.MICRCode(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.SwiftCode(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Promotional(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.CreditLimit(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.IssueDate(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.ExpiryDate(HelpDT.Rows.Count - 1)
                ReDim ELMEVEX_CustomerHelpMulti.Bank(HelpDT.Rows.Count - 1)

                For i = 0 To HelpDT.Rows.Count - 1
                    ' Val reads only a leading number. "12A" gives 12 and "A12" gives 0, so a
                    ' non-numeric Customer_Code becomes 0.
                    ELMEVEX_CustomerHelpMulti.Customer_Id(i) = Val(HelpDT.Rows(i)("Customer_Id"))
                    ELMEVEX_CustomerHelpMulti.Customer_Name(i) = Trim(HelpDT.Rows(i)("Customer_Name"))
                    ELMEVEX_CustomerHelpMulti.Customer_Code(i) = Val(HelpDT.Rows(i)("Customer_Code"))
                    ' Calling ToString before Trim turns a null column into an empty string.
                    ' Customer_Name above is trimmed without ToString.
                    ELMEVEX_CustomerHelpMulti.Contact_Person(i) = Trim(HelpDT.Rows(i)("Contact_Person").ToString)
                    ELMEVEX_CustomerHelpMulti.Type(i) = Trim(HelpDT.Rows(i)("Type").ToString)
                    ELMEVEX_CustomerHelpMulti.Address1(i) = Trim(HelpDT.Rows(i)("Address1").ToString)
                    ELMEVEX_CustomerHelpMulti.Address2(i) = Trim(HelpDT.Rows(i)("Address2").ToString)
                    ELMEVEX_CustomerHelpMulti.Area_Code(i) = Trim(HelpDT.Rows(i)("Area_Code").ToString)
                    ELMEVEX_CustomerHelpMulti.City(i) = Trim(HelpDT.Rows(i)("City").ToString)
                    ELMEVEX_CustomerHelpMulti.Zip_Code(i) = Trim(HelpDT.Rows(i)("Zip_Code").ToString)
                    ELMEVEX_CustomerHelpMulti.State(i) = Trim(HelpDT.Rows(i)("State").ToString)
                    ELMEVEX_CustomerHelpMulti.Country(i) = Trim(HelpDT.Rows(i)("Country").ToString)
                    ELMEVEX_CustomerHelpMulti.Phone(i) = Trim(HelpDT.Rows(i)("Phone").ToString)
                    ELMEVEX_CustomerHelpMulti.Fax(i) = Trim(HelpDT.Rows(i)("Fax").ToString)
                    ELMEVEX_CustomerHelpMulti.EmailId(i) = Trim(HelpDT.Rows(i)("EmailId").ToString)
                    ELMEVEX_CustomerHelpMulti.AccountsEmailId(i) = Trim(HelpDT.Rows(i)("AccountsMailId").ToString)
                    ELMEVEX_CustomerHelpMulti.PurchaseEmailId(i) = Trim(HelpDT.Rows(i)("PurchaseMailId").ToString)
                    ELMEVEX_CustomerHelpMulti.TIN_No(i) = Trim(HelpDT.Rows(i)("TIN_No").ToString)
                    ELMEVEX_CustomerHelpMulti.Exceed_Days(i) = Val(HelpDT.Rows(i)("Exceed_Days"))
                    ELMEVEX_CustomerHelpMulti.Company_Id(i) = Val(HelpDT.Rows(i)("Company_Id"))
                    ELMEVEX_CustomerHelpMulti.Common(i) = Trim(HelpDT.Rows(i)("Common").ToString)
                    ELMEVEX_CustomerHelpMulti.Active(i) = Trim(HelpDT.Rows(i)("Active").ToString)
                    ' ZeroSales is compared with True and stored as 1 or 0, so callers test the
                    ' numeric value rather than a Boolean.
                    If HelpDT.Rows(i)("ZeroSales") = True Then
                        ELMEVEX_CustomerHelpMulti.ZeroSales(i) = Val(1)
                    Else
                        ELMEVEX_CustomerHelpMulti.ZeroSales(i) = Val(0)
                    End If
                    ELMEVEX_CustomerHelpMulti.Group_Id(i) = Val(HelpDT.Rows(i)("Group_Id"))
                    ELMEVEX_CustomerHelpMulti.GroupName(i) = Trim(HelpDT.Rows(i)("GroupName").ToString)
                    ELMEVEX_CustomerHelpMulti.Under_GrpName(i) = Trim(HelpDT.Rows(i)("Under_GrpName").ToString)
                    ELMEVEX_CustomerHelpMulti.OpeningBal(i) = Val(HelpDT.Rows(i)("OpeningBal"))
                    ELMEVEX_CustomerHelpMulti.PANNo(i) = Trim(HelpDT.Rows(i)("PANNo").ToString)
                    ELMEVEX_CustomerHelpMulti.STNo(i) = Trim(HelpDT.Rows(i)("STNo").ToString)
                    ELMEVEX_CustomerHelpMulti.GSTNo(i) = Trim(HelpDT.Rows(i)("GSTNo").ToString)
                    ' OpeningDate, IssueDate and ExpiryDate arrive already formatted as dd/mm/yyyy
                    ' text by the query. A null date becomes an empty string.
                    ELMEVEX_CustomerHelpMulti.OpeningDate(i) = Trim(HelpDT.Rows(i)("OpeningDate").ToString)
                    ELMEVEX_CustomerHelpMulti.AccNo(i) = Trim(HelpDT.Rows(i)("AccNo").ToString)
                    ELMEVEX_CustomerHelpMulti.AccBranch(i) = Trim(HelpDT.Rows(i)("AccBranch").ToString)
                    ELMEVEX_CustomerHelpMulti.IFSCCode(i) = Trim(HelpDT.Rows(i)("IFSCCode").ToString)
                    ELMEVEX_CustomerHelpMulti.MICRCode(i) = Trim(HelpDT.Rows(i)("MICRCode").ToString)
                    ELMEVEX_CustomerHelpMulti.SwiftCode(i) = Trim(HelpDT.Rows(i)("SwiftCode").ToString)
                    ELMEVEX_CustomerHelpMulti.Promotional(i) = Trim(HelpDT.Rows(i)("Promotional").ToString)
                    ELMEVEX_CustomerHelpMulti.CreditLimit(i) = Val(HelpDT.Rows(i)("CreditLimit"))
                    ELMEVEX_CustomerHelpMulti.IssueDate(i) = Trim(HelpDT.Rows(i)("IssueDate").ToString)
                    ELMEVEX_CustomerHelpMulti.ExpiryDate(i) = Trim(HelpDT.Rows(i)("ExpiryDate").ToString)
                    ELMEVEX_CustomerHelpMulti.Bank(i) = Trim(HelpDT.Rows(i)("Bank").ToString)
                Next
                ' Ret is set only after every row has been copied. An exception partway through
                ' the loop leaves some arrays filled but Ret unset.
                ELMEVEX_CustomerHelpMulti.Ret = True
            End If
        Catch ex As Exception
            ' Any error is shown to the user and swallowed, so the caller receives the partly
            ' filled record.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Single-pick lookup over the customer log table joined to the user master. Unlike the other
    ''' two functions, it adds " and " itself when StrCond is non-empty and does not already start
    ''' with "and " in any letter case. For example, "CL.userID=5" becomes "where 1=1  and
    ''' CL.userID=5", while "AND CL.userID=5" is appended unchanged.
    ''' </summary>
    Public Function ELMEVEX_CustomerandLogHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CustomerType
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)
        StrColName(0) = "userID"
        StrColName(1) = "Customer_Id"
        ' "Cutomer_Name" matches the column name in tbl_CustomerLog_dtl as the query selects it.
        ' The caption beside it reads Customer_Name.
        StrColName(2) = "Cutomer_Name"
        StrColName(3) = "Customer_Log"

        StrColCap(0) = "userID"
        StrColCap(1) = "Customer_Id"
        StrColCap(2) = "Customer_Name"
        StrColCap(3) = "Customer_Log"


        ' Only the name column has a visible width. The user id, customer id and log columns are
        ' carried at width 0 so they can be read back from HelpDT.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 450
        StrColWidth(3) = 0

        ' The left join keeps log rows that have no matching user, and isnull makes their
        ' Customer_Log an empty string instead of null.
        HelpQry = "select CL.userID,CL.Customer_Id,CL.Cutomer_Name,isnull(UM.Customer_Log,'') as Customer_Log from tbl_CustomerLog_dtl as CL left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id where 1=1 "
        If Trim(StrCond) <> "" AndAlso Not Trim(StrCond).ToLower.StartsWith("and ") Then HelpQry += " and "
        HelpQry += " " & StrCond
        HelpQry += " Order by CL.Cutomer_Name asc"

        Dim frmHelp As New frmHelp
        If frmHelp.PopulateControls(1, "Customer Help", 1, Trim(StrDefText), True) Then
            frmHelp.ShowDialog()
        End If
        frmHelp.Dispose()
        Try
            ' Only the first row is used. Ret stays unset when HelpDT is empty.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_CustomerandLogHelp.Ret = True
                ELMEVEX_CustomerandLogHelp.userID = Val(HelpDT.Rows(0)("userID"))
                ELMEVEX_CustomerandLogHelp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ELMEVEX_CustomerandLogHelp.Customer_Name = Trim(HelpDT.Rows(0)("Cutomer_Name"))
                ' Customer_Log is read by position 3, which is its place in the select list.
                ELMEVEX_CustomerandLogHelp.Customer_Log = Trim(HelpDT.Rows(0)(3))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Single-pick ledger lookup that adds summed credit and debit and the current balance text.
    ''' StrCond is appended before the GROUP BY, so it filters individual rows before they are
    ''' summed, and it must start with its own " and ".
    ''' </summary>
    Public Function LedgerHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CustomerType  '---12-04-2017
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)
        StrColName(0) = "Customer_Id"
        ' The name column is given with the tc prefix, unlike the other entries.
        StrColName(1) = "tc.Customer_Name"
        StrColName(2) = "Contact_Person"
        StrColName(3) = "Credit"
        StrColName(4) = "Debit"
        StrColName(5) = "Balance"
        StrColName(6) = "GroupName"
        StrColName(7) = "group_id" '-----27-04-2017
        StrColName(8) = "OnAccount" '-----14-06-2017


        StrColCap(0) = "Customer_Id"
        StrColCap(1) = "Ledger"
        StrColCap(2) = "Contact_Person"
        StrColCap(3) = "Credit"
        StrColCap(4) = "Debit"
        StrColCap(5) = "Curr. Bal"
        StrColCap(6) = "GroupName"
        StrColCap(7) = "Groupid" '-----27-04-2017  
        StrColCap(8) = "OnAccount" '-----14-06-2017

        StrColWidth(0) = 0
        StrColWidth(1) = 470
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        ' The balance column is given a visible width only when gblUserDet.Special_User is "Y".
        ' For every other user it is fetched at width 0.
        If gblUserDet.Special_User = "Y" Then
            StrColWidth(5) = 110
        Else
            StrColWidth(5) = 0
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0 '-----27-04-2017
        StrColWidth(8) = 0 '-----14-06-2017

        ' The inner join to elmevex_company_mst drops customers whose Company_Id has no company
        ' row. The left joins keep customers that have no group or no View_Balance row, and such a
        ' customer gets the text '0.00 Dr' as its balance.
        HelpQry = _
            " select tc.Customer_Id,tc.Customer_Name,isnull(tc.Contact_Person,'') as Contact_Person,sum(tc.Credit)as Credit," & _
            "sum(tc.Debit)as Debit, " & _
            " isnull(VB.Balance,'0.00 Dr') as Balance,G.GroupName,tc.group_id,OnAccount from elmevex_customer_mst as tc  " & _
            " join elmevex_company_mst as c on(tc.Company_Id=c.Company_Id) Left outer join V_AccGrpMst as G on(tc.Group_Id=G.Group_Id)" & _
            " left outer join View_Balance as VB on tc.Customer_Id = VB.CustomerId  " & _
            " where 1=1 "
        HelpQry += StrCond

        ' Every non-aggregated column in the select list must appear here for the sums to be
        ' valid. Including tc.Customer_Code and tc.OpeningBal here can split one Customer_Id into
        ' several rows only if those values differ within it.
        HelpQry += " Group by tc.Customer_Id,tc.Customer_Code,tc.Customer_Name,Tc.OpeningBal,tc.Contact_Person,G.GroupName,VB.Balance,tc.group_id,OnAccount "
        HelpQry += " Order by tc.Customer_Name asc"
        Dim frmHelp As New frmHelp
        If frmHelp.PopulateControls(1, "Ledger Help", 1, Trim(StrDefText), True) Then
            frmHelp.ShowDialog()
        End If
        frmHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                LedgerHelp.Ret = True
                LedgerHelp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                ' Customer_Name is read by position 1, the second select column. Its StrColName
                ' entry carries the tc prefix.
                LedgerHelp.Customer_Name = Trim(HelpDT.Rows(0)(1))
                LedgerHelp.Contact_Person = Trim(HelpDT.Rows(0)("Contact_Person"))
                ' Concatenating with "" turns a null sum into an empty string, and Val then reads
                ' it as 0. A customer with no credit rows therefore gets Credit 0.
                LedgerHelp.Credit = Val(HelpDT.Rows(0)("Credit") & "")
                LedgerHelp.Debit = Val(HelpDT.Rows(0)("Debit") & "")
                ' Balance is kept as text, such as the '0.00 Dr' default, and is not converted to
                ' a number.
                LedgerHelp.Balance = Trim(HelpDT.Rows(0)("Balance"))
                LedgerHelp.GroupName = Trim(HelpDT.Rows(0)("GroupName").ToString) '---25-04-2017
                ' The query returns this column as group_id. DataRow lookup by name ignores letter
                ' case when no exact match exists, so "Group_Id" finds it.
                LedgerHelp.Group_Id = Val(HelpDT.Rows(0)("Group_Id") & "") '---26-04-2017
                LedgerHelp.OnAccount = Val(HelpDT.Rows(0)("OnAccount") & "") '---13-06-2017
            End If
        Catch ex As Exception
            ' Unlike the other two functions, this one clears Ret on error. Any fields already
            ' copied remain in the returned record.
            MsgBox(ex.ToString)
            LedgerHelp.Ret = False
        End Try
    End Function
End Class
End Namespace
