' Each method runs one lookup dialog. It fills the shared arrays StrColName, StrColCap and
' StrColWidth and the query text HelpQry, creates a frmHelp, shows it modally when
' PopulateControls returns True, disposes it, and then copies row 0 of HelpDT into its return
' structure. The arrays and HelpQry are reassigned on every call, so they are set before the form
' is created, and each call replaces whatever the previous lookup left. Ret becomes True only when
' HelpDT has at least one row and every field copy after it succeeds. StrCond text goes straight
' into the SQL, and StrDefText is trimmed before it is passed to the form.
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Looks up a credit note joined to its customer and branch, and returns the chosen row with
    ''' Ret set, or with Ret left unset when HelpDT is empty.
    ''' </summary>
    Public Function ELMEVEX_CreditNoteHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CreditNoteType
        ' New Object(13) gives 14 slots, indices 0 to 13, one for each column of the SELECT built
        ' below; the three arrays follow the same column order.
        StrColName = New Object(13) {}
        StrColCap = New Object(13) {}
        StrColWidth = New Object(13) {}
        StrColName(0) = "Credit_Note_Id"
        StrColName(1) = "Credit_Note_No"
        StrColName(2) = "Prefix"
        StrColName(3) = "Credit_Note_Date"
        StrColName(4) = "Customer_Id"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "Customer_Name"
        StrColName(7) = "Remarks"
        StrColName(8) = "Type"
        StrColName(9) = "Branch_Id"
        StrColName(10) = "Branch_Name"

        StrColName(11) = "Approve"
        StrColName(12) = "ApprovedBy"
        StrColName(13) = "ApprovedDate"

        StrColCap(0) = "Credit Note Id"
        StrColCap(1) = "No"
        StrColCap(2) = "Credit Note No"
        StrColCap(3) = "Credit Note Date"
        StrColCap(4) = "Customer Id"
        StrColCap(5) = "Customer Code"
        StrColCap(6) = "Customer Name"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "Type"
        StrColCap(9) = "Branch_Id"
        StrColCap(10) = "Branch_Name"

        StrColCap(11) = "Approve"
        StrColCap(12) = "ApprovedBy"
        StrColCap(13) = "ApprovedDate"

        ' Only indices 2, 3, 5, 6 and 13 get a nonzero width; every other column is given width 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 30


        ' SQL Server convert style 103 renders the date as day/month/year text, ten characters
        ' long, so the field arrives as a string rather than a date value. The three tables are
        ' listed with commas and joined by the conditions in the WHERE clause.
        HelpQry = "SELECT ELMEVEX_CREDIT_NOTE_HEADER.CREDIT_NOTE_ID,ELMEVEX_CREDIT_NOTE_HEADER.CREDIT_NOTE_NO,ELMEVEX_CREDIT_NOTE_HEADER.Prefix,convert(varchar(10),ELMEVEX_CREDIT_NOTE_HEADER.CREDIT_NOTE_DATE,103) as CREDIT_NOTE_DATE,ELMEVEX_CREDIT_NOTE_HEADER.CUSTOMER_ID,ELMEVEX_CUSTOMER_MST.Customer_Code,ELMEVEX_CUSTOMER_MST.CUSTOMER_NAME, ELMEVEX_CREDIT_NOTE_HEADER.REMARKS,ELMEVEX_CREDIT_NOTE_HEADER.TYPE, BRL.Branch_Id, BRL.Branch_Name,ELMEVEX_CREDIT_NOTE_HEADER.Approve,ELMEVEX_CREDIT_NOTE_HEADER.ApprovedBy,ELMEVEX_CREDIT_NOTE_HEADER.ApprovedDate"
        HelpQry = HelpQry & " FROM ELMEVEX_CREDIT_NOTE_HEADER,ELMEVEX_CUSTOMER_MST,ELMEVEX_COMPANY_BRANCH as BRL WHERE ELMEVEX_CREDIT_NOTE_HEADER.CUSTOMER_ID = ELMEVEX_CUSTOMER_MST.CUSTOMER_ID and ELMEVEX_CREDIT_NOTE_HEADER.Branch_Id=BRL.Branch_Id"
        ' StrCond is appended directly after "BRL.Branch_Id" with no separating space, so it must
        ' start with a space and a connector, for example " AND ...". It lands before the ORDER
        ' BY, which sorts the newest ids first.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by ELMEVEX_CREDIT_NOTE_HEADER.CREDIT_NOTE_ID Desc"


        Dim ObjHelp As New frmHelp
        ' This method passes 2 as the first and third arguments where the other methods pass 1.
        ' The dialog is shown only when PopulateControls returns True, but Dispose runs in both
        ' cases.
        If ObjHelp.PopulateControls(2, "CreditNote Help", 2, Trim(StrDefText), True) = True Then
            ObjHelp.ShowDialog()
        End If
        ObjHelp.Dispose()
        Try
            ' With zero rows nothing is assigned, so Ret never becomes True and the caller gets
            ' the untouched return value.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_CreditNoteHelp.Ret = True
                ELMEVEX_CreditNoteHelp.Credit_Note_Id = Val(HelpDT.Rows(0).Item("CREDIT_NOTE_ID"))
                ' Trim throws on a NULL column. The Catch then shows the message and sets Ret back
                ' to False, so the fields after the failing one are not used.
                ELMEVEX_CreditNoteHelp.Credit_Note_No = Trim(HelpDT.Rows(0).Item("CREDIT_NOTE_NO"))
                ' Read by position: index 3 is the converted CREDIT_NOTE_DATE column, so adding a
                ' column earlier in the SELECT would change which value lands here.
                ELMEVEX_CreditNoteHelp.Credit_Note_Date = Trim(HelpDT.Rows(0).Item(3))
                ELMEVEX_CreditNoteHelp.Customer_Id = Val(HelpDT.Rows(0).Item("CUSTOMER_ID"))
                ' Val reads only leading digits. "120A" gives 120 and "C120" gives 0, so a code
                ' that starts with letters comes back as 0.
                ELMEVEX_CreditNoteHelp.Customer_Code = Val(HelpDT.Rows(0).Item("Customer_Code"))
                ELMEVEX_CreditNoteHelp.Customer_Name = Trim(HelpDT.Rows(0).Item("CUSTOMER_NAME"))
                ' Concatenating "" turns a database NULL into an empty string before Trim. Remarks
                ' and ApprovedDate therefore accept NULL, while the plain Trim fields do not.
                ELMEVEX_CreditNoteHelp.Remarks = Trim(HelpDT.Rows(0).Item("REMARKS") & "")
                ELMEVEX_CreditNoteHelp.Type = Trim(HelpDT.Rows(0).Item("TYPE"))
                ELMEVEX_CreditNoteHelp.Prefix = Trim(HelpDT.Rows(0).Item("Prefix"))
                ELMEVEX_CreditNoteHelp.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                ELMEVEX_CreditNoteHelp.Branch_Name = Trim(HelpDT.Rows(0).Item("Branch_Name"))

                ELMEVEX_CreditNoteHelp.Approve = Trim(HelpDT.Rows(0).Item("Approve"))
                ELMEVEX_CreditNoteHelp.ApprovedBy = Val(HelpDT.Rows(0).Item("ApprovedBy"))
                ELMEVEX_CreditNoteHelp.ApprovedDate = Trim(HelpDT.Rows(0).Item("ApprovedDate") & "")

            End If
        Catch Ex As Exception
            ' Any failure, including a NULL in a plain Trim field or a missing column name, lands
            ' here. The full exception text is shown, and fields already copied keep their values.
            ELMEVEX_CreditNoteHelp.Ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up a debit note with its supplier and branch. It follows the same show-then-copy
    ''' sequence as the credit note lookup and uses 12 columns, indices 0 to 11.
    ''' </summary>
    Public Function ELMEVEX_DebitNoteHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_DebitNoteType


        StrColName = New Object(11) {}
        StrColCap = New Object(11) {}
        StrColWidth = New Object(11) {}
        StrColName(0) = "Debit_Note_Id"
        StrColName(1) = "Debit_Note_No"
        StrColName(2) = "Debit_Note_Date"
        StrColName(3) = "Supplier_Id"
        StrColName(4) = "Supplier_Code"
        StrColName(5) = "Supplier_Name"
        StrColName(6) = "Remarks"
        StrColName(7) = "Branch_Id"
        StrColName(8) = "Branch_Name"

        StrColName(9) = "Approve"
        StrColName(10) = "ApproveDate"
        StrColName(11) = "Approve_By"



        StrColCap(0) = "Debit Note Id"
        StrColCap(1) = "Debit Note No"
        StrColCap(2) = "Debit Note Date"
        StrColCap(3) = "Supplier Id"
        StrColCap(4) = "Supplier Code"
        StrColCap(5) = "Supplier Name"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "Branch_Id"
        StrColCap(8) = "Branch_Name"

        StrColCap(9) = "Approve"
        StrColCap(10) = "ApproveDate"
        StrColCap(11) = "Approve by"


        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0


        ' Supplier data comes from the customer master: SUPPLIER_ID is matched to Customer_Id, and
        ' Customer_Code and Customer_Name are aliased to SUPPLIER_CODE and SUPPLIER_NAME so the
        ' reads below can use those names.
        HelpQry = "SELECT DEBIT_NOTE_ID,DEBIT_NOTE_NO,convert(varchar(10),DEBIT_NOTE_DATE,103) as DEBIT_NOTE_DATE,DNH.SUPPLIER_ID,Customer_Code as SUPPLIER_CODE,Customer_Name as SUPPLIER_NAME,"
        HelpQry = HelpQry & "REMARKS,BRL.Branch_Id,BRL.Branch_Name,DNH.Approve,DNH.ApproveDate,DNH.Approve_By FROM ELMEVEX_DEBIT_NOTE_HEADER AS DNH,"
        HelpQry = HelpQry & "ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_Customer_MST AS SM WHERE DNH.SUPPLIER_ID = SM.Customer_Id  and DNH.Branch_Id=BRL.Branch_Id "
        ' The WHERE clause already ends with a space, so StrCond only needs a leading connector
        ' such as "and ...". Results are sorted by DEBIT_NOTE_ID, highest first.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by DEBIT_NOTE_ID Desc"

        Dim ObjHelp As New frmHelp
        If ObjHelp.PopulateControls(1, "DebitNote Help", 1, Trim(StrDefText), True) = True Then
            ObjHelp.ShowDialog()
        End If
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_DebitNoteHelp.Ret = True
                ELMEVEX_DebitNoteHelp.Debit_Note_Id = Val(HelpDT.Rows(0).Item("DEBIT_NOTE_ID"))
                ELMEVEX_DebitNoteHelp.Debit_Note_No = Trim(HelpDT.Rows(0).Item("DEBIT_NOTE_NO"))
                ELMEVEX_DebitNoteHelp.Debit_Note_Date = Trim(HelpDT.Rows(0).Item("DEBIT_NOTE_DATE"))
                ELMEVEX_DebitNoteHelp.Supplier_Id = Val(HelpDT.Rows(0).Item("SUPPLIER_ID"))
                ' As with Customer_Code, Val keeps only a leading number, so an alphabetic
                ' supplier code becomes 0.
                ELMEVEX_DebitNoteHelp.Supplier_Code = Val(HelpDT.Rows(0).Item("SUPPLIER_CODE"))
                ELMEVEX_DebitNoteHelp.Supplier_Name = Trim(HelpDT.Rows(0).Item("SUPPLIER_NAME"))
                ELMEVEX_DebitNoteHelp.Remarks = Trim(HelpDT.Rows(0).Item("REMARKS") & "")
                ELMEVEX_DebitNoteHelp.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                ELMEVEX_DebitNoteHelp.Branch_Name = Trim(HelpDT.Rows(0).Item("Branch_Name"))

                ELMEVEX_DebitNoteHelp.Approve = Trim(HelpDT.Rows(0).Item("Approve"))
                ' ApproveDate tolerates NULL through the "" concatenation. Approve and the other
                ' plain Trim reads raise an error on NULL, which sends the method to the Catch.
                ELMEVEX_DebitNoteHelp.ApproveDate = Trim(HelpDT.Rows(0).Item("ApproveDate") & "")
                ELMEVEX_DebitNoteHelp.Approve_By = Val(HelpDT.Rows(0).Item("Approve_By"))
            End If
        Catch Ex As Exception
            ELMEVEX_DebitNoteHelp.Ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Company lookup with no condition parameter, so every row of tblCompanyMst is offered. Only
    ''' the company name and short code columns get a nonzero width.
    ''' </summary>
    Public Function CompanyHelp(Optional ByVal StrDefText As String = "") As CompanyType
        'Help Varaibles
        StrColName = New Object(9) {} 'Array(Str1,Str2...)
        StrColCap = New Object(9) {} 'Array(Str1,Str2...)
        StrColWidth = New Object(9) {} 'Array(Width1,Width2,..)

        'User Variables
        StrColName(0) = "CompanyId"
        StrColName(1) = "Company"
        StrColName(2) = "ShCode"
        StrColName(3) = "Addr1"
        StrColName(4) = "Addr2"
        StrColName(5) = "Addr3"
        StrColName(6) = "Area"
        StrColName(7) = "City"
        StrColName(8) = "PinCode"
        StrColName(9) = "Contact_Person"

        StrColCap(0) = "Company Id"
        StrColCap(1) = "Company"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Addr1"
        StrColCap(4) = "Addr2"
        StrColCap(5) = "Addr3"
        StrColCap(6) = "Area"
        StrColCap(7) = "City"
        StrColCap(8) = "PinCode"
        StrColCap(9) = "Contact_Person"
        StrColWidth(0) = 0
        StrColWidth(1) = 380
        StrColWidth(2) = 140
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0

        'Help Master Query & Table to use
        HelpQry = " Select CompanyId, Company, ShCode,Addr1,Addr2,Addr3,Area,City,Pincode,Contact_Person From   tblCompanyMst where 1=1 "

        'Add "Order by"
        HelpQry = HelpQry & " Order by Company Desc"


        ' The query is fixed by this point: "where 1=1" filters nothing, and rows are sorted by
        ' Company name in descending order.
        Dim ObjHelp As New frmHelp
        If ObjHelp.PopulateControls(1, "Company Help", 1, Trim(StrDefText), True) = True Then ObjHelp.ShowDialog()
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                CompanyHelp.Ret = True
                ' Joins the name and short code with a hyphen, so name "Name" and code "N1" give
                ' "Name-N1". CompanyOnly keeps the bare name.
                CompanyHelp.Company = Trim(HelpDT.Rows(0).Item(1)) & "-" & Trim(HelpDT.Rows(0).Item(2))
                CompanyHelp.CompanyOnly = Trim(HelpDT.Rows(0).Item(1))
                CompanyHelp.CompanyId = Val(HelpDT.Rows(0).Item(0))
                CompanyHelp.ShCode = Trim(HelpDT.Rows(0).Item(2))
                CompanyHelp.Addr1 = Trim(HelpDT.Rows(0).Item(3))
                CompanyHelp.Addr2 = Trim(HelpDT.Rows(0).Item(4) & "")
                CompanyHelp.Addr3 = Trim(HelpDT.Rows(0).Item(5) & "")
                CompanyHelp.Area = Trim(HelpDT.Rows(0).Item(6) & "")
                CompanyHelp.City = Trim(HelpDT.Rows(0).Item(7))
                CompanyHelp.Pincode = Trim(HelpDT.Rows(0).Item(8))
                ' Contact_Person is read by column name while the other fields use positions 0 to
                ' 8 of the SELECT. Addr1, City and Pincode lack the "" guard, so NULL in any of
                ' them ends in the Catch.
                CompanyHelp.Contactperson = Trim(HelpDT.Rows(0).Item("Contact_Person") & "")

            End If
        Catch Ex As Exception
            CompanyHelp.Ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Account type lookup over the MasterType table, with two columns and only the second visible
    ''' at width 520.
    ''' </summary>
    Public Function AccountMaster(Optional ByVal StrDefText As String = "") As AccType
        'Help Varaibles
        StrColName = New Object(1) {} 'Array(Str1,Str2...)
        StrColCap = New Object(1) {} 'Array(Str1,Str2...)
        StrColWidth = New Object(1) {} 'Array(Width1,Width2,..)

        'User Variables
        StrColName(0) = "Type"
        StrColName(1) = "MasterType"

        StrColCap(0) = "Type"
        StrColCap(1) = "Account Type"

        StrColWidth(0) = 0
        StrColWidth(1) = 520

        'Help Master Query & Table to use
        HelpQry = " Select Type, MasterType From   MasterType "
        'Add "Order by"
        HelpQry = HelpQry & " Order by MasterType Asc"


        Dim ObjHelp As New frmHelp
        If ObjHelp.PopulateControls(1, "Account Type", 1, Trim(StrDefText), True) = True Then ObjHelp.ShowDialog()
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                AccountMaster.Ret = True
                ' Positions are crossed relative to the field names: MasterName takes column 1,
                ' MasterType, and the MasterType field takes column 0, Type.
                AccountMaster.MasterName = Trim(HelpDT.Rows(0).Item(1))
                AccountMaster.MasterType = Trim(HelpDT.Rows(0).Item(0))

            End If
        Catch Ex As Exception
            AccountMaster.Ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Looks up tblGenMst rows using a caller-supplied caption. The query has no WHERE and no ORDER
    ''' BY, so any filter in StrCond must bring its own WHERE keyword, and rows come back in
    ''' whatever order the database returns.
    ''' </summary>
    Public Function ProcessHlp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As GenMasterType
        'Help Varaibles
        StrColName = New Object(3) {} 'Array(Str1,Str2...)
        StrColCap = New Object(3) {} 'Array(Str1,Str2...)
        StrColWidth = New Object(3) {} 'Array(Width1,Width2,..)

        'User Variables
        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"

        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 100


        'Help Master Query & Table to use
        HelpQry = " Select AccId, AccName, ShCode ,UnitPerProd From   tblGenMst "
        HelpQry = HelpQry & StrCond


        Dim ObjHelp As New frmHelp
        If ObjHelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) = True Then ObjHelp.ShowDialog()
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ProcessHlp.Ret = True
                ProcessHlp.AccName = Trim(HelpDT.Rows(0).Item(1))
                ProcessHlp.AccId = Val(HelpDT.Rows(0).Item(0))
                ProcessHlp.AccCode = Trim(HelpDT.Rows(0).Item(2) & "")
                ' UnitPerProd is trimmed without the "" guard, so a NULL value raises an error and
                ' the method returns with Ret False.
                ProcessHlp.UnitPerProd = Trim(HelpDT.Rows(0).Item(3))
            End If
        Catch Ex As Exception
            ProcessHlp.Ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same columns and return type as ProcessHlp. It differs in starting with "Where 1=1", sorting
    ''' by AccName ascending and giving UnitPerProd width 0.
    ''' </summary>
    Public Function GeneralMaster(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As GenMasterType
        'Help Varaibles
        StrColName = New Object(3) {} 'Array(Str1,Str2...)
        StrColCap = New Object(3) {} 'Array(Str1,Str2...)
        StrColWidth = New Object(3) {} 'Array(Width1,Width2,..)

        'User Variables
        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"

        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 0

        'Help Master Query & Table to use
        HelpQry = " Select AccId, AccName, ShCode ,UnitPerProd From   tblGenMst Where 1=1 "
        ' Because of "Where 1=1", StrCond may be empty or must begin with a connector such as "
        ' And ...". It goes before the ORDER BY, so it cannot contain its own sort.
        HelpQry = HelpQry & StrCond
        'Add "Order by"
        HelpQry = HelpQry & " Order by AccName Asc"

        Dim ObjHelp As New frmHelp
        If ObjHelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) = True Then ObjHelp.ShowDialog()
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GeneralMaster.Ret = True
                GeneralMaster.AccName = Trim(HelpDT.Rows(0).Item(1))
                GeneralMaster.AccId = Val(HelpDT.Rows(0).Item(0))
                GeneralMaster.AccCode = Trim(HelpDT.Rows(0).Item(2) & "")
                GeneralMaster.UnitPerProd = Trim(HelpDT.Rows(0).Item(3))
            End If
        Catch Ex As Exception
            GeneralMaster.Ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Offers only units that have a work order in tblwohdr with LotClose = 'N' whose OrderID also
    ''' appears in qrybookedorders. DISTINCT collapses the repeated rows a unit gets when it has
    ''' several such orders.
    ''' </summary>
    Public Function FactoryUnit(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As FactoryType
        'Help Varaibles
        StrColName = New Object(3) {} 'Array(Str1,Str2...)
        StrColCap = New Object(3) {} 'Array(Str1,Str2...)
        StrColWidth = New Object(3) {} 'Array(Width1,Width2,..)

        'User Variables
        StrColName(0) = "AccId"
        StrColName(1) = "AccName"
        StrColName(2) = "ShCode"
        StrColName(3) = "UnitPerProd"

        StrColCap(0) = "Acc Id"
        StrColCap(1) = "Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Unit Per Prod"
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 100
        StrColWidth(3) = 100


        'Help Master Query & Table to use
        HelpQry = " Select distinct AccId, AccName, ShCode ,UnitPerProd From   tblGenMst as G ,qrybookedorders as Q ,tblwohdr W where  W.UnitId = G.AccId And W.OrderID=Q.OrderId  And W.LotClose = 'N'  "
        ' The base condition ends with spaces, so StrCond should start with "And ...". No ORDER BY
        ' is added, so the row order is left to the database.
        HelpQry = HelpQry & StrCond


        Dim ObjHelp As New frmHelp
        If ObjHelp.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText), True) = True Then ObjHelp.ShowDialog()
        ObjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FactoryUnit.Ret = True
                FactoryUnit.AccName = Trim(HelpDT.Rows(0).Item(1))
                FactoryUnit.AccId = Val(HelpDT.Rows(0).Item(0))
                FactoryUnit.AccCode = Trim(HelpDT.Rows(0).Item(2) & "")
                ' UnitPerProd is again read without the "" guard, so a NULL there sets Ret back to
                ' False even though AccName and AccId were already copied.
                FactoryUnit.UnitPerProd = Trim(HelpDT.Rows(0).Item(3))
            End If
        Catch Ex As Exception
            FactoryUnit.Ret = False
            MsgBox(Ex.ToString)
        End Try
    End Function
End Class
End Namespace
