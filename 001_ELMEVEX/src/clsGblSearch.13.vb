' Three lookups each describe a grid of columns, build a SQL query that joins the company master
' with a branch or warehouse table, and show a frmHelp dialog. Each then copies the first row of
' HelpDT into a typed record. They share class-level members not declared here: the StrColName,
' StrColCap and StrColWidth arrays, the HelpQry string and the HelpDT table. The order of steps
' matters: the arrays and HelpQry are filled before PopulateControls is called, and HelpDT is read
' only after the form is disposed. Option Strict Off lets Trim and Val take the Object cells of
' the row directly, with implicit conversion.
Option Strict Off
Option Explicit On
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Opens the branch lookup dialog and returns the first row of HelpDT as a
    ''' ELMEVEX_CompanyBranchType. StrDefText is trimmed and passed to the form. StrCond is
    ''' appended to the SQL.
    ''' </summary>
    Function ELMEVEX_CompanyBranchTypeHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CompanyBranchType
        ' ReDim without Preserve throws away whatever an earlier lookup left in the shared arrays.
        ' It creates indices 0 to 28, one more than the 28 columns filled below, so slot 28 keeps
        ' its default value.
        ReDim StrColName(28)
        ReDim StrColCap(28)
        ReDim StrColWidth(28)
        ' Index n here lines up with the n-th column of the SELECT list in HelpQry and with
        ' Item(n) read back from HelpDT. Adding or moving a column means changing the query, all
        ' three arrays and the copy block together.
        StrColName(0) = "Branch_Id"
        StrColName(1) = "Branch_Name"
        StrColName(2) = "Head_Office"
        StrColName(3) = "Company_Id"
        StrColName(4) = "Contact_Person"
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
        StrColName(15) = "VAT_No"
        StrColName(16) = "Active"
        StrColName(17) = "Company_Name"
        StrColName(18) = "banner"
        StrColName(19) = "website"
        StrColName(20) = "prefix"
        StrColName(21) = "remark"
        StrColName(22) = "mobileno"
        StrColName(23) = "rfax"
        StrColName(24) = "issuedate"
        StrColName(25) = "expirydate"
        StrColName(26) = "StateCode"
        StrColName(27) = "StateId"


        ' The captions match the names except for inserted spaces. For example, "mobileno" becomes
        ' "mobile no" and "StateCode" becomes "State Code".
        StrColCap(0) = "Branch_Id"
        StrColCap(1) = "Branch_Name"
        StrColCap(2) = "Head_Office"
        StrColCap(3) = "Company_Id"
        StrColCap(4) = "Contact_Person"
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
        StrColCap(15) = "VAT_No"
        StrColCap(16) = "Active"
        StrColCap(17) = "Company_Name"
        StrColCap(18) = "banner"
        StrColCap(19) = "website"
        StrColCap(20) = "prefix"
        StrColCap(21) = "remark"
        StrColCap(22) = "mobile no"
        StrColCap(23) = "r fax"
        StrColCap(24) = "issue date"
        StrColCap(25) = "expiry date"
        StrColCap(26) = "State Code"
        StrColCap(27) = "StateId"


        ' Only Branch_Name (1), Contact_Person (4) and Company_Name (17) get a width, 180. Every
        ' other entry is 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 180
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 180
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
        StrColWidth(17) = 180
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


        ' The comma-separated FROM with the WHERE equality acts as an inner join, so a branch
        ' whose Company_Id has no row in ELMEVEX_COMPANY_MST never appears. The trailing space
        ' lets StrCond follow directly.
        HelpQry = "select TBM.Branch_Id,TBM.Branch_Name,TBM.Head_Office,TCM.Company_Id,TBM.Contact_Person,TBM.Address1,TBM.Address2,TBM.Area_Code,TBM.City,TBM.Zip_Code,TBM.State,TBM.Country,TBM.Phone,TBM.Fax,TBM.EmailId,TBM.VAT_No,TBM.Active,TCM.Company_Name,TBM.banner,TBM.website,TBM.prefix,TBM.remark,TBM.mobileno,TBM.rfax,TBM.issuedate,TBM.expirydate, TBM.StateCode ,TBM.StateId  from ELMEVEX_COMPANY_MST as TCM,ELMEVEX_COMPANY_BRANCH as TBM where TBM.Company_Id = TCM.Company_Id "
        ' StrCond is pasted in verbatim after the join condition, so it has to start with its own
        ' connector. For example, StrCond " and TBM.Company_Id = 5" gives "...where TBM.Company_Id
        ' = TCM.Company_Id  and TBM.Company_Id = 5 Order by TBM.Branch_Name Desc". An empty
        ' StrCond leaves only the join.
        HelpQry = HelpQry & StrCond
        ' Descending order lists names beginning with Z before names beginning with A.
        HelpQry = HelpQry & " Order by TBM.Branch_Name Desc"

        ' A new form is made on each call. Dispose below runs whether or not the dialog was shown.
        Dim ObjForm As New frmHelp
        ' The dialog opens only when PopulateControls returns True. If it does not, HelpDT is
        ' still read below, so the result then comes from whatever HelpDT holds at that moment.
        If ObjForm.PopulateControls(1, "Company Branch Help", 1, Trim(StrDefText), True) = True Then
            ObjForm.ShowDialog()
        End If
        ObjForm.Dispose()
        Try
            ' With no rows, nothing is assigned and the caller gets the default
            ' ELMEVEX_CompanyBranchType, with Ret never set True. If HelpDT is Nothing, reading
            ' Rows throws and control goes to the Catch instead.
            If HelpDT.Rows.Count = 0 Then
                Exit Try
            End If

            ' Ret is set before the fields are copied. If a later conversion throws, the Catch
            ' resets it to False.
            ELMEVEX_CompanyBranchTypeHelp.Ret = True
            ' Val reads leading numeric characters and stops at the first one it cannot parse. So
            ' "42" gives 42, "42A" gives 42 and "" gives 0.
            ELMEVEX_CompanyBranchTypeHelp.Branch_Id = Val(HelpDT.Rows(0).Item(0))
            ' Appending "" turns a database NULL into an empty string before Trim.
            ELMEVEX_CompanyBranchTypeHelp.Branch_Name = Trim(HelpDT.Rows(0).Item(1) & "")
            ELMEVEX_CompanyBranchTypeHelp.Head_Office = Trim(HelpDT.Rows(0).Item(2) & "")
            ' Company_Id is taken from TCM, not TBM. The join condition makes the two equal for
            ' every returned row.
            ELMEVEX_CompanyBranchTypeHelp.Company_Id = Val(HelpDT.Rows(0).Item(3) & "")
            ELMEVEX_CompanyBranchTypeHelp.Contact_Person = Trim(HelpDT.Rows(0).Item(4) & "")
            ELMEVEX_CompanyBranchTypeHelp.Address1 = Trim(HelpDT.Rows(0).Item(5) & "")
            ELMEVEX_CompanyBranchTypeHelp.Address2 = Trim(HelpDT.Rows(0).Item(6) & "")
            ELMEVEX_CompanyBranchTypeHelp.Area_Code = Trim(HelpDT.Rows(0).Item(7) & "")
            ELMEVEX_CompanyBranchTypeHelp.City = Trim(HelpDT.Rows(0).Item(8) & "")
            ELMEVEX_CompanyBranchTypeHelp.Zip_Code = Trim(HelpDT.Rows(0).Item(9) & "")
            ELMEVEX_CompanyBranchTypeHelp.State = Trim(HelpDT.Rows(0).Item(10) & "")
            ELMEVEX_CompanyBranchTypeHelp.Country = Trim(HelpDT.Rows(0).Item(11) & "")
            ELMEVEX_CompanyBranchTypeHelp.Phone = Trim(HelpDT.Rows(0).Item(12) & "")
            ELMEVEX_CompanyBranchTypeHelp.Fax = Trim(HelpDT.Rows(0).Item(13) & "")
            ELMEVEX_CompanyBranchTypeHelp.EmailId = Trim(HelpDT.Rows(0).Item(14) & "")
            ELMEVEX_CompanyBranchTypeHelp.VAT_No = Trim(HelpDT.Rows(0).Item(15) & "")
            ELMEVEX_CompanyBranchTypeHelp.Active = Trim(HelpDT.Rows(0).Item(16) & "")
            ELMEVEX_CompanyBranchTypeHelp.Company_Name = Trim(HelpDT.Rows(0).Item(17) & "")
            ELMEVEX_CompanyBranchTypeHelp.banner = Trim(HelpDT.Rows(0).Item(18) & "")
            ELMEVEX_CompanyBranchTypeHelp.website = Trim(HelpDT.Rows(0).Item(19) & "")
            ELMEVEX_CompanyBranchTypeHelp.prefix = Trim(HelpDT.Rows(0).Item(20) & "")
            ELMEVEX_CompanyBranchTypeHelp.remark = Trim(HelpDT.Rows(0).Item(21) & "")
            ELMEVEX_CompanyBranchTypeHelp.mobileno = Trim(HelpDT.Rows(0).Item(22) & "")
            ELMEVEX_CompanyBranchTypeHelp.rfax = Trim(HelpDT.Rows(0).Item(23) & "")
            ' The dates are selected unformatted here, so their text comes from the implicit
            ' conversion of the cell to String under the current culture. The warehouse lookup
            ' formats them in SQL instead.
            ELMEVEX_CompanyBranchTypeHelp.issuedate = Trim(HelpDT.Rows(0).Item(24) & "")
            ELMEVEX_CompanyBranchTypeHelp.expirydate = Trim(HelpDT.Rows(0).Item(25) & "")
            ELMEVEX_CompanyBranchTypeHelp.StateCode = Trim(HelpDT.Rows(0).Item(26) & "")
            ' StateId is parsed with Val like the two Ids above, while StateCode stays text.
            ELMEVEX_CompanyBranchTypeHelp.StateId = Val(HelpDT.Rows(0).Item(27) & "")

        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, and returns Ret False
            ' with whatever had been assigned so far.
            MsgBox(ex.ToString)
            ELMEVEX_CompanyBranchTypeHelp.Ret = False
        End Try

    End Function


    ''' <summary>
    ''' Same pattern as the branch lookup, but over ELMEVEX_COMPANY_WAREHOUSE with one extra
    ''' column, DefultWH, at index 26. StateCode and StateId therefore sit one index later than in
    ''' the branch version.
    ''' </summary>
    Function ELMEVEX_WarehouseHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_WarehouseType

        ' The bound is 29 this time and indices 0 to 28 are all filled, so no empty trailing slot
        ' is left.
        ReDim StrColName(29)
        ReDim StrColCap(29)
        ReDim StrColWidth(29)
        StrColName(0) = "Warehouse_Id"
        StrColName(1) = "Warehouse_Name"
        StrColName(2) = "Head_Office"
        StrColName(3) = "Company_Id"
        StrColName(4) = "Contact_Person"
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
        StrColName(15) = "VAT_No"
        StrColName(16) = "Active"
        StrColName(17) = "Company_Name"
        StrColName(18) = "banner"
        StrColName(19) = "website"
        StrColName(20) = "prefix"
        StrColName(21) = "remark"
        StrColName(22) = "mobileno"
        StrColName(23) = "rfax"
        StrColName(24) = "issuedate"
        StrColName(25) = "expirydate"
        ' The name here must match the SQL alias DefultWH used in HelpQry, not the underlying
        ' column Defult.
        StrColName(26) = "DefultWH"
        StrColName(27) = "StateCode"
        StrColName(28) = "StateId"

        StrColCap(0) = "Warehouse_Id"
        StrColCap(1) = "Warehouse_Name"
        StrColCap(2) = "Head_Office"
        StrColCap(3) = "Company_Id"
        StrColCap(4) = "Contact_Person"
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
        StrColCap(15) = "VAT_No"
        StrColCap(16) = "Active"
        StrColCap(17) = "Company_Name"
        StrColCap(18) = "banner"
        StrColCap(19) = "website"
        StrColCap(20) = "prefix"
        StrColCap(21) = "remark"
        StrColCap(22) = "mobile no"
        StrColCap(23) = "r fax"
        StrColCap(24) = "issue date"
        StrColCap(25) = "expiry date"
        StrColCap(26) = "DefultWH"
        StrColCap(27) = "State Code"
        StrColCap(28) = "StateId"
        ' Only Warehouse_Name (1) and Contact_Person (4) get width 200. Company_Name (17) is 0
        ' here, unlike the branch lookup.
        StrColWidth(0) = 0
        StrColWidth(1) = 200
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 200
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


        ' convert(varchar(10), ..., 103) is SQL Server's dd/mm/yyyy style, so both dates arrive as
        ' ten-character text, and the "as" clauses keep the column names. Defult is unqualified,
        ' so it must exist in only one of the two joined tables or the query is rejected as
        ' ambiguous.
        HelpQry = "select TBM.Warehouse_Id,TBM.Warehouse_Name,TBM.Head_Office,TCM.Company_Id,TBM.Contact_Person,TBM.Address1,TBM.Address2,TBM.Area_Code,TBM.City,TBM.Zip_Code,TBM.State,TBM.Country,TBM.Phone,TBM.Fax,TBM.EmailId,TBM.VAT_No,TBM.Active,TCM.Company_Name,TBM.banner,TBM.website,TBM.prefix,TBM.remark,TBM.mobileno,TBM.rfax,convert(varchar(10),TBM.issuedate,103) as issuedate,convert(varchar(10),TBM.expirydate,103) as expirydate,Defult as DefultWH ,TBM.StateCode ,TBM.StateId  from ELMEVEX_COMPANY_MST as TCM,ELMEVEX_COMPANY_WAREHOUSE as TBM where TBM.Company_Id = TCM.Company_Id "
        ' As in the branch lookup, StrCond must begin with its own connector and can refer to the
        ' TBM and TCM aliases.
        HelpQry = HelpQry & StrCond
        ' The sort is on the warehouse name, with the newest-added filter already in place before
        ' it.
        HelpQry = HelpQry & " Order by TBM.Warehouse_Name Desc"

        Dim ObjForm As New frmHelp
        ' The dialog opens only when PopulateControls returns True. HelpDT is read afterwards
        ' either way.
        If ObjForm.PopulateControls(1, "Warehouse Help", 1, Trim(StrDefText), True) = True Then
            ObjForm.ShowDialog()
        End If
        ObjForm.Dispose()
        Try
            ' With no rows, the caller receives a default ELMEVEX_WarehouseType, and Ret is not
            ' set.
            If HelpDT.Rows.Count = 0 Then
                Exit Try
            End If

            ' Ret becomes True before any field is copied. A later failing conversion is reset by
            ' the Catch.
            ELMEVEX_WarehouseHelp.Ret = True
            ELMEVEX_WarehouseHelp.Warehouse_Id = Val(HelpDT.Rows(0).Item(0))
            ELMEVEX_WarehouseHelp.Warehouse_Name = Trim(HelpDT.Rows(0).Item(1) & "")
            ELMEVEX_WarehouseHelp.Head_Office = Trim(HelpDT.Rows(0).Item(2) & "")
            ELMEVEX_WarehouseHelp.Company_Id = Val(HelpDT.Rows(0).Item(3) & "")
            ELMEVEX_WarehouseHelp.Contact_Person = Trim(HelpDT.Rows(0).Item(4) & "")
            ELMEVEX_WarehouseHelp.Address1 = Trim(HelpDT.Rows(0).Item(5) & "")
            ELMEVEX_WarehouseHelp.Address2 = Trim(HelpDT.Rows(0).Item(6) & "")
            ELMEVEX_WarehouseHelp.Area_Code = Trim(HelpDT.Rows(0).Item(7) & "")
            ELMEVEX_WarehouseHelp.City = Trim(HelpDT.Rows(0).Item(8) & "")
            ELMEVEX_WarehouseHelp.Zip_Code = Trim(HelpDT.Rows(0).Item(9) & "")
            ELMEVEX_WarehouseHelp.State = Trim(HelpDT.Rows(0).Item(10) & "")
            ELMEVEX_WarehouseHelp.Country = Trim(HelpDT.Rows(0).Item(11) & "")
            ELMEVEX_WarehouseHelp.Phone = Trim(HelpDT.Rows(0).Item(12) & "")
            ELMEVEX_WarehouseHelp.Fax = Trim(HelpDT.Rows(0).Item(13) & "")
            ELMEVEX_WarehouseHelp.EmailId = Trim(HelpDT.Rows(0).Item(14) & "")
            ELMEVEX_WarehouseHelp.VAT_No = Trim(HelpDT.Rows(0).Item(15) & "")
            ELMEVEX_WarehouseHelp.Active = Trim(HelpDT.Rows(0).Item(16) & "")
            ELMEVEX_WarehouseHelp.Company_Name = Trim(HelpDT.Rows(0).Item(17) & "")
            ELMEVEX_WarehouseHelp.banner = Trim(HelpDT.Rows(0).Item(18) & "")
            ELMEVEX_WarehouseHelp.website = Trim(HelpDT.Rows(0).Item(19) & "")
            ELMEVEX_WarehouseHelp.prefix = Trim(HelpDT.Rows(0).Item(20) & "")
            ELMEVEX_WarehouseHelp.remark = Trim(HelpDT.Rows(0).Item(21) & "")
            ELMEVEX_WarehouseHelp.mobileno = Trim(HelpDT.Rows(0).Item(22) & "")
            ELMEVEX_WarehouseHelp.rfax = Trim(HelpDT.Rows(0).Item(23) & "")
            ' Both dates are already dd/mm/yyyy strings from the query. A NULL date stays NULL in
            ' SQL and becomes "" here.
            ELMEVEX_WarehouseHelp.issuedate = Trim(HelpDT.Rows(0).Item(24) & "")
            ELMEVEX_WarehouseHelp.expirydate = Trim(HelpDT.Rows(0).Item(25) & "")
            ' The query column DefultWH is copied into the record field DefulatWH. The spellings
            ' differ, so a search for one name will not find the other.
            ELMEVEX_WarehouseHelp.DefulatWH = Trim(HelpDT.Rows(0).Item(26) & "")
            ELMEVEX_WarehouseHelp.StateCode = Trim(HelpDT.Rows(0).Item(27) & "")
            ' StateId is read from index 28 here, against 27 in the branch lookup, because of the
            ' DefultWH column.
            ELMEVEX_WarehouseHelp.StateId = Val(HelpDT.Rows(0).Item(28) & "")

        Catch ex As Exception
            ' Any failure in the Try block, including HelpDT being Nothing, shows the full
            ' exception text. The function then returns with Ret False and whatever fields were
            ' already copied.
            MsgBox(ex.ToString)
            ELMEVEX_WarehouseHelp.Ret = False
        End Try


    End Function

    ''' <summary>
    ''' A shorter branch lookup with 18 columns that returns the same ELMEVEX_CompanyBranchType.
    ''' banner through StateId are never assigned and keep their defaults.
    ''' </summary>
    Function ELMEVEX_CompanyBranchTransHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CompanyBranchType
        ' Indices 0 to 18 exist but only 0 to 17 are filled, so slot 18 keeps its default.
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)
        StrColName(0) = "Branch_Id"
        StrColName(1) = "Branch_Name"
        StrColName(2) = "Head_Office"
        StrColName(3) = "Company_Id"
        StrColName(4) = "Contact_Person"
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
        StrColName(15) = "VAT_No"
        StrColName(16) = "Active"
        StrColName(17) = "Company_Name"


        ' Here the captions are identical to the names, with no added spaces.
        StrColCap(0) = "Branch_Id"
        StrColCap(1) = "Branch_Name"
        StrColCap(2) = "Head_Office"
        StrColCap(3) = "Company_Id"
        StrColCap(4) = "Contact_Person"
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
        StrColCap(15) = "VAT_No"
        StrColCap(16) = "Active"
        StrColCap(17) = "Company_Name"


        ' Only Branch_Name (1) gets a width, 400. Index 4 is never assigned, so it keeps the
        ' default that ReDim gave it.
        StrColWidth(0) = 0
        StrColWidth(1) = 400
        StrColWidth(2) = 0
        StrColWidth(3) = 0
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

        ' Active here is read from the company master (TCM), not the branch row. So it reflects
        ' the company's flag, unlike ELMEVEX_CompanyBranchTypeHelp.
        HelpQry = "select TBM.Branch_Id,TBM.Branch_Name,TBM.Head_Office,TCM.Company_Id,TBM.Contact_Person,TBM.Address1,TBM.Address2,TBM.Area_Code,TBM.City,TBM.Zip_Code,TBM.State,TBM.Country,TBM.Phone,TBM.Fax,TBM.EmailId,TBM.VAT_No,TCM.Active,TCM.Company_Name from ELMEVEX_COMPANY_MST as TCM,ELMEVEX_COMPANY_BRANCH as TBM where TBM.Company_Id = TCM.Company_Id "
        ' StrCond is appended verbatim after the join condition, so it needs a leading connector,
        ' as in the other lookups.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by TBM.Branch_Name Desc"

        Dim ObjForm As New frmHelp
        ' The title is the same as in ELMEVEX_CompanyBranchTypeHelp, so the two lookups cannot be
        ' told apart by their dialog caption.
        If ObjForm.PopulateControls(1, "Company Branch Help", 1, Trim(StrDefText), True) = True Then
            ObjForm.ShowDialog()
        End If
        ObjForm.Dispose()
        Try
            ' With no rows, the default ELMEVEX_CompanyBranchType is returned, with every field
            ' unset.
            If HelpDT.Rows.Count = 0 Then
                Exit Try
            End If

            ' Ret is set first; a failing conversion below makes the Catch reset it to False.
            ELMEVEX_CompanyBranchTransHelp.Ret = True
            ELMEVEX_CompanyBranchTransHelp.Branch_Id = Val(HelpDT.Rows(0).Item(0))
            ' Unlike the other string fields, Branch_Name and Company_Name (index 17) have no & ""
            ' before Trim. A NULL in either cannot convert to String, which sends control to the
            ' Catch with Ret False.
            ELMEVEX_CompanyBranchTransHelp.Branch_Name = Trim(HelpDT.Rows(0).Item(1))
            ELMEVEX_CompanyBranchTransHelp.Head_Office = Trim(HelpDT.Rows(0).Item(2) & "")
            ELMEVEX_CompanyBranchTransHelp.Company_Id = Val(HelpDT.Rows(0).Item(3) & "")
            ELMEVEX_CompanyBranchTransHelp.Contact_Person = Trim(HelpDT.Rows(0).Item(4) & "")
            ELMEVEX_CompanyBranchTransHelp.Address1 = Trim(HelpDT.Rows(0).Item(5) & "")
            ELMEVEX_CompanyBranchTransHelp.Address2 = Trim(HelpDT.Rows(0).Item(6) & "")
            ELMEVEX_CompanyBranchTransHelp.Area_Code = Trim(HelpDT.Rows(0).Item(7) & "")
            ELMEVEX_CompanyBranchTransHelp.City = Trim(HelpDT.Rows(0).Item(8) & "")
            ELMEVEX_CompanyBranchTransHelp.Zip_Code = Trim(HelpDT.Rows(0).Item(9) & "")
            ELMEVEX_CompanyBranchTransHelp.State = Trim(HelpDT.Rows(0).Item(10) & "")
            ELMEVEX_CompanyBranchTransHelp.Country = Trim(HelpDT.Rows(0).Item(11) & "")
            ELMEVEX_CompanyBranchTransHelp.Phone = Trim(HelpDT.Rows(0).Item(12) & "")
            ELMEVEX_CompanyBranchTransHelp.Fax = Trim(HelpDT.Rows(0).Item(13) & "")
            ELMEVEX_CompanyBranchTransHelp.EmailId = Trim(HelpDT.Rows(0).Item(14) & "")
            ELMEVEX_CompanyBranchTransHelp.VAT_No = Trim(HelpDT.Rows(0).Item(15) & "")
            ' This value comes from the company master column selected in the query, so it matches
            ' across all branches of one company.
            ELMEVEX_CompanyBranchTransHelp.Active = Trim(HelpDT.Rows(0).Item(16) & "")
            ELMEVEX_CompanyBranchTransHelp.Company_Name = Trim(HelpDT.Rows(0).Item(17))

        Catch ex As Exception
            ' The exception text is shown, and the function returns with Ret False and the fields
            ' copied before the failure.
            MsgBox(ex.ToString)
            ELMEVEX_CompanyBranchTransHelp.Ret = False
        End Try

    End Function

End Class
End Namespace
