' Opens a modal lookup over the user master tables and returns the chosen user as a typed record.
' Each lookup first fills the shared StrColName, StrColCap and StrColWidth arrays with the grid
' columns. It then builds the shared HelpQry from a fixed select, the caller's StrCond and an
' Order by, and only then creates frmHelp, populates it with StrDefText and shows it. After the
' form is disposed, the code copies row 0 of the shared HelpDT into the result and sets Ret to
' True. Because the arrays and HelpQry are shared, each lookup rewrites all of them just before it
' populates its own form.
Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Help"

#Region "USER"
    ''' <summary>
    ''' Looks up a row of ELMEVEX_Customer_USER_MST together with its customer and branch names, and
    ''' returns it as ELMEVEX_Customer_UserType. Ret is False when HelpDT has no rows or reading it
    ''' fails.
    ''' </summary>
    Function ELMEVEX_Customer_UserHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_Customer_UserType
        ' ReDim with 30 gives 31 slots (0 to 30), but only slots 0 to 29 are filled below, so slot
        ' 30 stays Nothing.
        ReDim StrColName(30), StrColCap(30), StrColWidth(30)


        ' Only User_Code (100), User_Name (150) and Emailid (150) get a nonzero width. Every other
        ' column is given width 0.
        StrColName(0) = "User_Id" : StrColCap(0) = "User_Id" : StrColWidth(0) = 0
        StrColName(1) = "User_Code" : StrColCap(1) = "User_Code" : StrColWidth(1) = 100
        StrColName(2) = "User_Name" : StrColCap(2) = "User_Name" : StrColWidth(2) = 150
        StrColName(3) = "Password" : StrColCap(3) = "Password" : StrColWidth(3) = 0
        StrColName(4) = "Department" : StrColCap(4) = "Department" : StrColWidth(4) = 0
        StrColName(5) = "Designation" : StrColCap(5) = "Designation" : StrColWidth(5) = 0
        StrColName(6) = "Emailid" : StrColCap(6) = "Emailid" : StrColWidth(6) = 150
        StrColName(7) = "User_Active" : StrColCap(7) = "User_Active" : StrColWidth(7) = 0
        StrColName(8) = "Special_User" : StrColCap(8) = "Special_User" : StrColWidth(8) = 0
        StrColName(9) = "ApprovalReq" : StrColCap(9) = "ApprovalReq" : StrColWidth(9) = 0
        StrColName(10) = "Customer_Log" : StrColCap(10) = "Customer_Log" : StrColWidth(10) = 0
        StrColName(11) = "CustomerName" : StrColCap(11) = "CustomerName" : StrColWidth(11) = 0
        StrColName(12) = "Branch_Log" : StrColCap(12) = "Branch_Log" : StrColWidth(12) = 0
        StrColName(13) = "BranchName" : StrColCap(13) = "BranchName" : StrColWidth(13) = 0
        StrColName(14) = "AdminUser" : StrColCap(14) = "AdminUser" : StrColWidth(14) = 0
        StrColName(15) = "Auth_User" : StrColCap(15) = "Auth_User" : StrColWidth(15) = 0
        StrColName(16) = "Trans_Alert_Reqd" : StrColCap(16) = "Trans_Alert_Reqd" : StrColWidth(16) = 0
        StrColName(17) = "SalesInvAlert" : StrColCap(17) = "SalesInvAlert" : StrColWidth(17) = 0
        StrColName(18) = "PhoneNo" : StrColCap(18) = "PhoneNo" : StrColWidth(18) = 0
        StrColName(19) = "MobileNo" : StrColCap(19) = "MobileNo" : StrColWidth(19) = 0
        StrColName(20) = "mailpassword" : StrColCap(20) = "mailpassword" : StrColWidth(20) = 0
        StrColName(21) = "SMTPServer" : StrColCap(21) = "SMTPServer" : StrColWidth(21) = 0
        StrColName(22) = "SMTPPort" : StrColCap(22) = "SMTPPort" : StrColWidth(22) = 0
        StrColName(23) = "SSLRequired" : StrColCap(23) = "SSLRequired" : StrColWidth(23) = 0
        StrColName(24) = "Approval2" : StrColCap(24) = "Approval2" : StrColWidth(24) = 0
        StrColName(25) = "Approval3" : StrColCap(25) = "Approval3" : StrColWidth(25) = 0
        StrColName(26) = "Indend" : StrColCap(26) = "Indend" : StrColWidth(26) = 0
        StrColName(27) = "ccmailid" : StrColCap(27) = "ccmailid" : StrColWidth(27) = 0
        StrColName(28) = "CustomerHo_Name" : StrColCap(28) = "CustomerHo_Name" : StrColWidth(28) = 0
        StrColName(29) = "CustomerHo_Id" : StrColCap(29) = "CustomerHo_Id" : StrColWidth(29) = 0

        ' Both joins are left outer, so a user with no matching customer or branch still appears,
        ' with null CustomerName or BranchName. The & "" guards below turn those nulls into "".
        HelpQry = " select User_Id,User_Code,User_Name,Password,Department,Designation,Um.Emailid,User_Active" & _
                  ",Special_User,ApprovalReq,Customer_Log,Customer_Name as CustomerName,Branch_Log,Branch_Name " & _
                  "as BranchName, AdminUser,Auth_User,Trans_Alert_Reqd ,SalesInvAlert,PhoneNo,MobileNo,mailpassword," & _
                  "SMTPServer,SMTPPort,SSLRequired,Approval2,Approval3,Indend,ccmailid,UM.CustomerHo_Name,UM.CustomerHo_Id  " & _
                  "from ELMEVEX_Customer_USER_MST  as UM left outer join  ELMEVEX_CUSTOMER_MST as CM on Customer_Log=CM. Customer_Id   " & _
                  " left outer join  ELMEVEX_BRANCH_MST as BM on BM.Branch_Id=UM.Branch_Log where 1=1 "
        ' StrCond is pasted straight after "where 1=1 ", so it must begin with " and" or be empty.
        ' With an empty StrCond every user row is listed.
        HelpQry = HelpQry + StrCond
        ' Descending User_Id puts the highest ids at the top of the list.
        HelpQry = HelpQry + " Order by User_Id Desc"

        Dim retval As New ELMEVEX_Customer_UserType
        Dim HlpFrm As frmHelp
        HlpFrm = New frmHelp
        ' PopulateControls gets the caption, the trimmed default text and the literals 1, 1 and
        ' True. When it returns False the dialog is skipped, yet HelpDT is still read below, so
        ' the result then depends on whatever HelpDT already holds.
        If HlpFrm.PopulateControls(1, "USER HELP", 1, Trim(StrDefText), True) Then HlpFrm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        ' HelpDT is a class member, not part of the form, so it can still be read after this.
        HlpFrm.Dispose()
        Try
            ' Only row 0 is used, even if HelpDT holds more rows.
            If HelpDT.Rows.Count <> 0 Then
                retval.Ret = True
                ' User_Id, User_Code and User_Name have no & "" guard, so a null in one of them
                ' raises an error. The Catch below reports it and returns Ret = False.
                retval.User_Id = Val(HelpDT.Rows(0).Item("User_Id"))
                retval.User_Code = Trim(HelpDT.Rows(0).Item("User_Code"))
                retval.User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                retval.Password = Trim(HelpDT.Rows(0).Item("Password") & "")
                retval.Department = Trim(HelpDT.Rows(0).Item("Department") & "")
                retval.Designation = Trim(HelpDT.Rows(0).Item("Designation") & "")
                retval.Emailid = Trim(HelpDT.Rows(0).Item("Emailid") & "")
                retval.User_Active = Trim(HelpDT.Rows(0).Item("User_Active") & "")
                retval.Special_User = Trim(HelpDT.Rows(0).Item("Special_User") & "")
                ' The ApprovalReq column is stored in the SalesMan field of the result.
                retval.SalesMan = Trim(HelpDT.Rows(0).Item("ApprovalReq") & "")
                ' Val of the guarded text turns a null Customer_Log into 0, for example null & ""
                ' gives "" and Val("") gives 0.
                retval.Customer_Log = Val(HelpDT.Rows(0).Item("Customer_Log") & "")
                retval.CustomerName = Trim(HelpDT.Rows(0).Item("CustomerName") & "")
                retval.Branch_Log = Val(HelpDT.Rows(0).Item("Branch_Log") & "")
                retval.BranchName = Trim(HelpDT.Rows(0).Item("BranchName") & "")
                retval.AdminUser = Trim(HelpDT.Rows(0).Item("AdminUser") & "")
                retval.Auth_User = Trim(HelpDT.Rows(0).Item("Auth_User") & "")
                retval.Trans_Alert_Reqd = Trim(HelpDT.Rows(0).Item("Trans_Alert_Reqd") & "")
                retval.SalesInvAlert = Trim(HelpDT.Rows(0).Item("SalesInvAlert") & "")
                retval.PhoneNo = Trim(HelpDT.Rows(0).Item("PhoneNo") & "")
                retval.MobileNo = Trim(HelpDT.Rows(0).Item("MobileNo") & "")
                retval.EmailPassword = Trim(HelpDT.Rows(0).Item("mailpassword") & "")
                retval.SMTPServer = Trim(HelpDT.Rows(0).Item("SMTPServer") & "")
                retval.SMTPPort = Val(HelpDT.Rows(0).Item("SMTPPort") & "")
                ' SSLRequired is True for any nonzero number, for example "1" gives True, while
                ' "0", "" or a null give False.
                retval.SSLRequired = Not (Val(HelpDT.Rows(0).Item("SSLRequired") & "") = 0)
                retval.EmailPassword = Trim(HelpDT.Rows(0).Item("mailpassword") & "")
                retval.SMTPServer = Trim(HelpDT.Rows(0).Item("SMTPServer") & "")
                retval.SMTPPort = Val(HelpDT.Rows(0).Item("SMTPPort") & "")
                retval.Approval2 = Trim(HelpDT.Rows(0).Item("Approval2") & "")
                retval.Approval3 = Trim(HelpDT.Rows(0).Item("Approval3") & "")
                retval.Indend = Trim(HelpDT.Rows(0).Item("Indend") & "")
                retval.ccmailid = Trim(HelpDT.Rows(0).Item("ccmailid") & "")
                retval.CustomerHo_Name = Trim(HelpDT.Rows(0).Item("CustomerHo_Name") & "")
                retval.CustomerHo_Id = Val(HelpDT.Rows(0).Item("CustomerHo_Id") & "")
            Else
                retval.Ret = False
            End If
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown in a message box rather
            ' than rethrown.
            MsgBox(ex.ToString)
            retval.Ret = False
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Looks up one row of ELMEVEX_USER_MST. StrCond goes after "where 1=1", so it starts with " and".
    ''' </summary>
    Function ELMEVEX_UserHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UserType
        ' All 21 slots (0 to 20) are filled here, and five columns have a nonzero width:
        ' User_Code, User_Name, Department, Designation and Emailid.
        ReDim StrColName(20), StrColCap(20), StrColWidth(20)
        StrColName(0) = "User_Id" : StrColCap(0) = "User_Id" : StrColWidth(0) = 0
        StrColName(1) = "User_Code" : StrColCap(1) = "User_Code" : StrColWidth(1) = 100
        StrColName(2) = "User_Name" : StrColCap(2) = "User_Name" : StrColWidth(2) = 150
        StrColName(3) = "Department" : StrColCap(3) = "Department" : StrColWidth(3) = 120
        StrColName(4) = "Designation" : StrColCap(4) = "Designation" : StrColWidth(4) = 120
        StrColName(5) = "Emailid" : StrColCap(5) = "Emailid" : StrColWidth(5) = 150
        StrColName(6) = "Password" : StrColCap(6) = "Password" : StrColWidth(6) = 0
        StrColName(7) = "User_Active" : StrColCap(7) = "User_Active" : StrColWidth(7) = 0
        StrColName(8) = "Special_User" : StrColCap(8) = "Special_User" : StrColWidth(8) = 0
        StrColName(9) = "SalesMan" : StrColCap(9) = "SalesMan" : StrColWidth(9) = 0
        StrColName(10) = "Customer_Log" : StrColCap(10) = "Customer_Log" : StrColWidth(10) = 0
        StrColName(11) = "Branch_Log" : StrColCap(11) = "Branch_Log" : StrColWidth(11) = 0
        StrColName(12) = "AdminUser" : StrColCap(12) = "AdminUser" : StrColWidth(12) = 0
        StrColName(13) = "Auth_User" : StrColCap(13) = "Auth_User" : StrColWidth(13) = 0
        StrColName(14) = "Trans_Alert_Reqd" : StrColCap(14) = "Trans_Alert_Reqd" : StrColWidth(14) = 0
        StrColName(15) = "SalesInvAlert" : StrColCap(15) = "SalesInvAlert" : StrColWidth(15) = 0
        StrColName(16) = "PaymentFollowUpAlert" : StrColCap(16) = "PaymentFollowUpAlert" : StrColWidth(16) = 0
        StrColName(17) = "Credit_Access" : StrColCap(17) = "Credit_Access" : StrColWidth(17) = 0
        StrColName(18) = "Credit_Password" : StrColCap(18) = "Credit_Password" : StrColWidth(18) = 0
        StrColName(19) = "PhoneNo" : StrColCap(19) = "PhoneNo" : StrColWidth(19) = 0
        StrColName(20) = "MobileNo" : StrColCap(20) = "MobileNo" : StrColWidth(20) = 0

        ' Every column except User_Id, User_Code and User_Name is wrapped in isnull(...,''). That
        ' lets the reads below call Trim without the & "" guard used in the customer lookup.
        HelpQry = " select User_Id,User_Code,User_Name,isnull(Department,'') as Department,isnull(Designation,'') as Designation," & _
                  "isnull(Emailid,'') as Emailid,isnull(Password,'') as Password,isnull(User_Active,'') as User_Active," & _
                  "isnull(Special_User,'') as Special_User,isnull(SalesMan,'') as SalesMan,isnull(Customer_Log,'') as Customer_Log," & _
                  "isnull(Branch_Log,'') as Branch_Log,isnull(AdminUser,'') as AdminUser,isnull(Auth_User,'') as Auth_User," & _
                  "isnull(Trans_Alert_Reqd,'') as Trans_Alert_Reqd,isnull(SalesInvAlert,'') as SalesInvAlert," & _
                  "isnull(PaymentFollowUpAlert,'') as PaymentFollowUpAlert,isnull(Credit_Access,'') as Credit_Access," & _
                  "isnull(Credit_Password,'') as Credit_Password,isnull(PhoneNo,'') as PhoneNo,isnull(MobileNo,'') as MobileNo " & _
                  "from ELMEVEX_USER_MST where 1=1 "
        HelpQry = HelpQry + StrCond
        ' Unlike the customer lookup, rows are listed alphabetically by User_Name.
        HelpQry = HelpQry + " Order by User_Name"

        Dim retval As New ELMEVEX_UserType
        Dim HlpFrm As New frmHelp
        ' The first argument here is 2, while the other two lookups pass 1.
        If HlpFrm.PopulateControls(2, "USER HELP", 1, Trim(StrDefText), True) Then HlpFrm.ShowDialog()
        HlpFrm.Dispose()
        Try
            ' There is no Else branch and the Catch does not touch Ret. On an empty result or an
            ' error, retval is returned just as New created it.
            If HelpDT.Rows.Count <> 0 Then
                retval.Ret = True
                ' These three columns are selected without isnull, so a null in one of them ends
                ' in the Catch, after which the remaining fields stay unset.
                retval.User_Id = Val(HelpDT.Rows(0).Item("User_Id"))
                retval.User_Code = Trim(HelpDT.Rows(0).Item("User_Code"))
                retval.User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                retval.Department = Trim(HelpDT.Rows(0).Item("Department"))
                retval.Designation = Trim(HelpDT.Rows(0).Item("Designation"))
                retval.Emailid = Trim(HelpDT.Rows(0).Item("Emailid"))
                retval.Password = Trim(HelpDT.Rows(0).Item("Password"))
                retval.User_Active = Trim(HelpDT.Rows(0).Item("User_Active"))
                retval.Special_User = Trim(HelpDT.Rows(0).Item("Special_User"))
                retval.SalesMan = Trim(HelpDT.Rows(0).Item("SalesMan"))
                ' Customer_Log and Branch_Log are trimmed text here, whereas the customer lookup
                ' converts the same column names with Val.
                retval.Customer_Log = Trim(HelpDT.Rows(0).Item("Customer_Log"))
                retval.Branch_Log = Trim(HelpDT.Rows(0).Item("Branch_Log"))
                retval.AdminUser = Trim(HelpDT.Rows(0).Item("AdminUser"))
                retval.Auth_User = Trim(HelpDT.Rows(0).Item("Auth_User"))
                retval.Trans_Alert_Reqd = Trim(HelpDT.Rows(0).Item("Trans_Alert_Reqd"))
                retval.SalesInvAlert = Trim(HelpDT.Rows(0).Item("SalesInvAlert"))
                retval.PaymentFollowUpAlert = Trim(HelpDT.Rows(0).Item("PaymentFollowUpAlert"))
                retval.Credit_Access = Trim(HelpDT.Rows(0).Item("Credit_Access"))
                retval.Credit_Password = Trim(HelpDT.Rows(0).Item("Credit_Password"))
                retval.PhoneNo = Trim(HelpDT.Rows(0).Item("PhoneNo"))
                retval.MobileNo = Trim(HelpDT.Rows(0).Item("MobileNo"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return retval
    End Function

    ''' <summary>
    ''' Looks up a user with the device id and IMEI numbers that UserDeviceIdUpdate stores for it.
    ''' </summary>
    Function ELMEVEX_UserHelp_Device(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_UserType_Device
        ' Six slots (0 to 5) match the six selected columns. The captions add spaces, for example
        ' "Device Id" for Deviceid.
        ReDim StrColName(5), StrColCap(5), StrColWidth(5)
        StrColName(0) = "User_Id" : StrColCap(0) = "User_Id" : StrColWidth(0) = 0
        StrColName(1) = "User_Code" : StrColCap(1) = "User_Code" : StrColWidth(1) = 100
        StrColName(2) = "User_Name" : StrColCap(2) = "User_Name" : StrColWidth(2) = 150
        StrColName(3) = "Deviceid" : StrColCap(3) = "Device Id" : StrColWidth(3) = 150
        StrColName(4) = "IMEINO1" : StrColCap(4) = "IMEI No 1" : StrColWidth(4) = 120
        StrColName(5) = "IMEINO2" : StrColCap(5) = "IMEI No 2" : StrColWidth(5) = 120

        ' The device and IMEI columns are null-guarded in SQL, so the Trim calls below never
        ' receive a null for them.
        HelpQry = " select User_Id,User_Code,User_Name,isnull(Deviceid,'') as Deviceid,isnull(IMEINO1,'') as IMEINO1," & _
                  "isnull(IMEINO2,'') as IMEINO2 from ELMEVEX_USER_MST where 1=1 "
        HelpQry = HelpQry + StrCond
        ' Ordered by User_Code, unlike the other two lookups.
        HelpQry = HelpQry + " Order by User_Code"

        Dim retval As New ELMEVEX_UserType_Device
        Dim HlpFrm As New frmHelp
        If HlpFrm.PopulateControls(1, "USER HELP", 1, Trim(StrDefText), True) Then HlpFrm.ShowDialog()
        HlpFrm.Dispose()
        Try
            ' As in ELMEVEX_UserHelp, an empty result or a caught error leaves retval as
            ' constructed, with only the fields read before any failure set.
            If HelpDT.Rows.Count <> 0 Then
                retval.Ret = True
                retval.User_Id = Val(HelpDT.Rows(0).Item("User_Id"))
                retval.User_Code = Trim(HelpDT.Rows(0).Item("User_Code"))
                retval.User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                retval.Deviceid = Trim(HelpDT.Rows(0).Item("Deviceid"))
                retval.IMEINO1 = Trim(HelpDT.Rows(0).Item("IMEINO1"))
                retval.IMEINO2 = Trim(HelpDT.Rows(0).Item("IMEINO2"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return retval
    End Function

#End Region

#End Region

End Class
End Namespace
