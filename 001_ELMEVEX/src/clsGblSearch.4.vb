Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Help"

#Region "USER"
    Function ELMEVEX_Customer_UserHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_Customer_UserType
        ReDim StrColName(30), StrColCap(30), StrColWidth(30)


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

        HelpQry = " select User_Id,User_Code,User_Name,Password,Department,Designation,Um.Emailid,User_Active" & _
                  ",Special_User,ApprovalReq,Customer_Log,Customer_Name as CustomerName,Branch_Log,Branch_Name " & _
                  "as BranchName, AdminUser,Auth_User,Trans_Alert_Reqd ,SalesInvAlert,PhoneNo,MobileNo,mailpassword," & _
                  "SMTPServer,SMTPPort,SSLRequired,Approval2,Approval3,Indend,ccmailid,UM.CustomerHo_Name,UM.CustomerHo_Id  " & _
                  "from ELMEVEX_Customer_USER_MST  as UM left outer join  ELMEVEX_CUSTOMER_MST as CM on Customer_Log=CM. Customer_Id   " & _
                  " left outer join  ELMEVEX_BRANCH_MST as BM on BM.Branch_Id=UM.Branch_Log where 1=1 "
        HelpQry = HelpQry + StrCond
        HelpQry = HelpQry + " Order by User_Id Desc"

        Dim retval As New ELMEVEX_Customer_UserType
        Dim HlpFrm As frmHelp
        HlpFrm = New frmHelp
        If HlpFrm.PopulateControls(mstHelp, "USER HELP", 1, Trim(StrDefText), True) Then HlpFrm.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                retval.Ret = True
                retval.User_Id = Val(HelpDT.Rows(0).Item("User_Id"))
                retval.User_Code = Trim(HelpDT.Rows(0).Item("User_Code"))
                retval.User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                retval.Password = Trim(HelpDT.Rows(0).Item("Password"))
                retval.Department = Trim(HelpDT.Rows(0).Item("Department"))
                retval.Designation = Trim(HelpDT.Rows(0).Item("Designation"))
                retval.Emailid = Trim(HelpDT.Rows(0).Item("Emailid"))
                retval.User_Active = Trim(HelpDT.Rows(0).Item("User_Active"))
                retval.Special_User = Trim(HelpDT.Rows(0).Item("Special_User"))
                retval.SalesMan = Trim(HelpDT.Rows(0).Item("ApprovalReq"))
                retval.Customer_Log = Val(HelpDT.Rows(0).Item("Customer_Log"))
                retval.CustomerName = Trim(HelpDT.Rows(0).Item("CustomerName"))
                retval.Branch_Log = Val(HelpDT.Rows(0).Item("Branch_Log"))
                retval.BranchName = Trim(HelpDT.Rows(0).Item("BranchName"))
                retval.AdminUser = Trim(HelpDT.Rows(0).Item("AdminUser"))
                retval.Auth_User = Trim(HelpDT.Rows(0).Item("Auth_User"))
                retval.Trans_Alert_Reqd = Trim(HelpDT.Rows(0).Item("Trans_Alert_Reqd"))
                retval.SalesInvAlert = Trim(HelpDT.Rows(0).Item("SalesInvAlert"))
                retval.PhoneNo = Trim(HelpDT.Rows(0).Item("PhoneNo"))
                retval.MobileNo = Trim(HelpDT.Rows(0).Item("MobileNo"))
                retval.EmailPassword = Trim(HelpDT.Rows(0).Item("mailpassword"))
                retval.SMTPServer = Trim(HelpDT.Rows(0).Item("SMTPServer"))
                retval.SMTPPort = Val(HelpDT.Rows(0).Item("SMTPPort"))
                retval.SSLRequired = Not (Val(HelpDT.Rows(0).Item("SSLRequired")) = 0)
                retval.EmailPassword = Trim(HelpDT.Rows(0).Item("mailpassword"))
                retval.SMTPServer = Trim(HelpDT.Rows(0).Item("SMTPServer"))
                retval.SMTPPort = Val(HelpDT.Rows(0).Item("SMTPPort"))
                retval.Approval2 = Trim(HelpDT.Rows(0).Item("Approval2"))
                retval.Approval3 = Trim(HelpDT.Rows(0).Item("Approval3"))
                retval.Indend = Trim(HelpDT.Rows(0).Item("Indend"))
                retval.ccmailid = Trim(HelpDT.Rows(0).Item("ccmailid"))
                retval.CustomerHo_Name = Trim(HelpDT.Rows(0).Item("CustomerHo_Name"))
                retval.CustomerHo_Id = Val(HelpDT.Rows(0).Item("CustomerHo_Id"))
            Else
                retval.Ret = False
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
