' Opens a ledger lookup dialog over the customer master and returns the chosen customer as an
' ELMEVEX_CustomerType record. It overwrites the class-level arrays StrColName, StrColCap and
' StrColWidth, plus the SQL text in HelpQry, and only then creates frmHelp. After the dialog is
' disposed it reads the shared HelpDT table and takes its first row as the selection. Every column
' of that row is copied into the returned record, and Ret is set to True only when a row was read.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog as its starting text. StrCond is pasted right
    ''' after "where 1=1", so it must begin with its own " and ". orderby is placed before the fixed
    ''' Customer_Name sort, so it must end with a comma. With no arguments the query simply ends in
    ''' "Order by  Customer_Name asc".
    ''' </summary>
    Public Function ELMEVEX_CustomerHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal orderby As String = "") As ELMEVEX_CustomerType
        ' ReDim drops whatever a previous lookup left in these shared arrays and creates indexes 0
        ' to 70. Only 0 to 69 are filled below, so index 70 stays Nothing.
        ReDim StrColName(70)
        ReDim StrColCap(70)
        ReDim StrColWidth(70)
        ' Each index pairs a name with the caption and width at the same index, and the names
        ' follow the order and aliases of the select list in HelpQry.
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
        StrColName(51) = "Holdmail_Status"
        StrColName(52) = "Cold_Call_Id"
        StrColName(53) = "NatureOfTrans"
        StrColName(54) = "TransPer"
        StrColName(55) = "indendreq"
        StrColName(56) = "apprvllevel"
        StrColName(57) = "IGSTApplicable"
        StrColName(58) = "GPAY_NO"
        StrColName(59) = "Distance"
        StrColName(60) = "CustomerHo_id"
        StrColName(61) = "CustomerHO"
        StrColName(62) = "CustomerHo_Name"
        StrColName(63) = "PurchaseMail_Pwd"
        StrColName(64) = "Webportal"
        StrColName(65) = "Credit_Limit_Flg"
        StrColName(66) = "ClosingBal"
        StrColName(67) = "ClosingBalType"
        StrColName(68) = "ClosingDate"
        StrColName(69) = "OnAccount"


        ' Captions copy the column names except index 0 ("Ledger_Id"), 1 ("Code"), 2 ("Ledger")
        ' and the two spaced date captions at 38 and 39.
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
        StrColCap(51) = "Holdmail_Status"
        StrColCap(52) = "Cold_Call_Id"
        StrColCap(53) = "NatureOfTrans"
        StrColCap(54) = "TransPer"
        StrColCap(55) = "indendreq"
        StrColCap(56) = "apprvllevel"
        StrColCap(57) = "IGSTApplicable"
        StrColCap(58) = "GPAY_NO"
        StrColCap(59) = "Distance"
        StrColCap(60) = "CustomerHo_id"
        StrColCap(61) = "CustomerHO"
        StrColCap(62) = "CustomerHo_Name"
        StrColCap(63) = "PurchaseMail_Pwd"
        StrColCap(64) = "Webportal"
        StrColCap(65) = "Credit_Limit_Flg"
        StrColCap(66) = "ClosingBal"
        StrColCap(67) = "ClosingBalType"
        StrColCap(68) = "ClosingDate"
        StrColCap(69) = "OnAccount"
        ' Only Code (130), Ledger (300) and Contact_Person (150) get a nonzero width. Every other
        ' column, including Customer_Id, is set to 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 130
        StrColWidth(2) = 300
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
        StrColWidth(41) = 0
        StrColWidth(42) = 0
        StrColWidth(43) = 0
        StrColWidth(44) = 0
        StrColWidth(45) = 0
        StrColWidth(46) = 0
        StrColWidth(47) = 0
        StrColWidth(48) = 0
        StrColWidth(49) = 0
        StrColWidth(50) = 0
        StrColWidth(51) = 0
        StrColWidth(52) = 0
        StrColWidth(53) = 0
        StrColWidth(54) = 0
        StrColWidth(55) = 0
        StrColWidth(56) = 0
        StrColWidth(57) = 0
        StrColWidth(58) = 0
        StrColWidth(59) = 0
        StrColWidth(60) = 0
        StrColWidth(61) = 0
        StrColWidth(62) = 0
        StrColWidth(63) = 0
        StrColWidth(64) = 0
        StrColWidth(65) = 0
        StrColWidth(66) = 0
        StrColWidth(67) = 0
        StrColWidth(68) = 0
        StrColWidth(69) = 0
        ' The left outer join keeps customers with no matching group, whose GroupName and
        ' Under_GrpName then come back null. Convert style 103 turns OpeningDate, IssueDate and
        ' ExpiryDate into dd/mm/yyyy text. "where 1=1" lets any StrCond start with "and".
        HelpQry = " select tc.Customer_Id,tc.Customer_Code,tc.Customer_Name ,tc.Contact_Person,tc.Type,tc.Address1,tc.Address2,tc.Area_Code,tc.City, " & _
                  " tc.Zip_Code,tc.State,tc.Country,tc.Phone,tc.Fax,tc.EmailId,tc.TIN_No,tc.Exceed_Days,tc.Company_Id,tc.Common,tc.Active,tc.AccountsMailId,tc.PurchaseMailId,tc.ZeroSales," & _
                  "tc.Group_Id,GroupName,Under_GrpName,tc.OpeningBal,tc.PANNo,tc.STNo,tc.GSTNo,Convert(varchar(10),tc.OpeningDate,103) as OpeningDate,tc.AccNo,tc.AccBranch,tc.IFSCCode,tc.MICRCode,tc.SwiftCode," & _
                  "tc.Promotional,tc.CreditLimit,Convert(varchar(10),tc.IssueDate,103) as IssueDate,Convert(varchar(10),tc.ExpiryDate,103) as ExpiryDate,bank ,tc.OpenBalType,tc.TaxType,tc.TaxPer,tc.cusInitial,tc.WalkIN,tc.TaxCat,tc.RegisterType,tc.StateId,tc.CountryId,tc.StateCode,tc.Holdmail_Status," & _
                  "tc.Cold_Call_Id,tc.NatureOfTrans,tc.TransPer,tc.indendreq,tc.apprvllevel,tc.IGSTApplicable,GPAY_NO,Distance,CustomerHo_id,CustomerHO,CustomerHo_Name,PurchaseMail_Pwd,Webportal,tc.Credit_Limit_Flg,TC.ClosingBal,TC.ClosingBalType,TC.ClosingDate,OnAccount " & _
                  "from ELMEVEX_CUSTOMER_MST tc Left outer join V_AccGrpMst as G on(tc.Group_Id=G.Group_Id)  where 1=1 "
        ' The condition text is appended exactly as given, with no quoting or checking.
        HelpQry = HelpQry & StrCond
        ' For example, orderby "tc.City," yields "Order by tc.City, Customer_Name asc".
        HelpQry = HelpQry & " Order by " & orderby & " Customer_Name asc"
        Dim frmHlp As New frmHelp
        ' If nothing is selected or an error occurs, this default record is what the caller
        ' receives, with Ret not set to True.
        Dim clsHlp As New clsGblSearch.ELMEVEX_CustomerType
        ' The dialog is shown only when PopulateControls returns True. Otherwise HelpDT is read
        ' without showing it.
        If frmHlp.PopulateControls(2, "Ledger Help", 1, Trim(StrDefText), True) = True Then
            frmHlp.ShowDialog()
        End If
        ' The form is disposed whether or not it was shown, before HelpDT is examined.
        frmHlp.Dispose()
        Try
            ' Only the first row is read. If HelpDT is Nothing, the resulting exception falls into
            ' the Catch below.
            If HelpDT.Rows.Count <> 0 Then
                ' Val returns the leading number it can parse, so an id read as text like "12"
                ' becomes 12.
                clsHlp.Customer_Id = VB.Val(HelpDT.Rows(0).Item("Customer_Id"))
                clsHlp.Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                ' Concatenating "" turns a DBNull value into an empty string before Trim. A null
                ' text column therefore becomes "", and a null numeric column passed through Val
                ' becomes 0.
                clsHlp.Customer_Code = Trim(HelpDT.Rows(0).Item("Customer_Code") & "")
                clsHlp.Contact_Person = Trim(HelpDT.Rows(0).Item("Contact_Person") & "")
                clsHlp.Type = Trim(HelpDT.Rows(0).Item("Type") & "")
                clsHlp.Address1 = Trim(HelpDT.Rows(0).Item("Address1") & "")
                clsHlp.Address2 = Trim(HelpDT.Rows(0).Item("Address2") & "")
                clsHlp.Area_Code = Trim(HelpDT.Rows(0).Item("Area_Code") & "")
                clsHlp.City = Trim(HelpDT.Rows(0).Item("City") & "")
                clsHlp.Zip_Code = Trim(HelpDT.Rows(0).Item("Zip_Code") & "")
                clsHlp.State = Trim(HelpDT.Rows(0).Item("State") & "")
                clsHlp.Country = Trim(HelpDT.Rows(0).Item("Country") & "")
                clsHlp.Phone = Trim(HelpDT.Rows(0).Item("Phone") & "")
                clsHlp.Fax = Trim(HelpDT.Rows(0).Item("Fax") & "")
                clsHlp.EmailId = Trim(HelpDT.Rows(0).Item("EmailId") & "")
                ' The record's member names differ from the column names here (AccountsMailId to
                ' AccountsEmailId, PurchaseMailId to PurchaseEmailId). Later pairs do the same:
                ' cusInitial to Prefix, RegisterType to RegType, Holdmail_Status to hldmailstatus.
                clsHlp.AccountsEmailId = Trim(HelpDT.Rows(0).Item("AccountsMailId") & "")
                clsHlp.PurchaseEmailId = Trim(HelpDT.Rows(0).Item("PurchaseMailId") & "")
                clsHlp.TIN_No = Trim(HelpDT.Rows(0).Item("TIN_No") & "")
                clsHlp.Exceed_Days = VB.Val(HelpDT.Rows(0).Item("Exceed_Days") & "")
                clsHlp.Company_Id = VB.Val(HelpDT.Rows(0).Item("Company_Id") & "")
                clsHlp.apprvllevel = VB.Val(HelpDT.Rows(0).Item("apprvllevel") & "")
                clsHlp.indendreq = Trim(HelpDT.Rows(0).Item("indendreq") & "")

                clsHlp.Common = Trim(HelpDT.Rows(0).Item("Common") & "")
                clsHlp.Active = Trim(HelpDT.Rows(0).Item("Active") & "")
                ' Comparing the Object value with True relies on late binding under Option Strict
                ' Off. A true value is stored as 1 and anything else as 0.
                If HelpDT.Rows(0).Item("ZeroSales") = True Then
                    clsHlp.ZeroSales = VB.Val(1)
                Else
                    clsHlp.ZeroSales = VB.Val(0)
                End If
                clsHlp.Group_Id = VB.Val(HelpDT.Rows(0).Item("Group_Id") & "")
                clsHlp.GroupName = Trim(HelpDT.Rows(0).Item("GroupName") & "")
                clsHlp.Under_GrpName = Trim(HelpDT.Rows(0).Item("Under_GrpName") & "")
                clsHlp.OpeningBal = VB.Val(HelpDT.Rows(0).Item("OpeningBal") & "")

                clsHlp.PANNo = Trim(HelpDT.Rows(0).Item("PANNo") & "")
                clsHlp.STNo = Trim(HelpDT.Rows(0).Item("STNo") & "")
                clsHlp.GSTNo = Trim(HelpDT.Rows(0).Item("GSTNo") & "")
                ' This is already dd/mm/yyyy text from the query's Convert, so it is only trimmed
                ' here.
                clsHlp.OpeningDate = Trim(HelpDT.Rows(0).Item("OpeningDate") & "")
                clsHlp.AccNo = Trim(HelpDT.Rows(0).Item("AccNo") & "")
                clsHlp.AccBranch = Trim(HelpDT.Rows(0).Item("AccBranch") & "")
                clsHlp.IFSCCode = Trim(HelpDT.Rows(0).Item("IFSCCode") & "")
                clsHlp.MICRCode = Trim(HelpDT.Rows(0).Item("MICRCode") & "")
                clsHlp.SwiftCode = Trim(HelpDT.Rows(0).Item("SwiftCode") & "")
                clsHlp.Promotional = Trim(HelpDT.Rows(0).Item("Promotional") & "")
                clsHlp.CreditLimit = VB.Val(HelpDT.Rows(0).Item("CreditLimit") & "")
                clsHlp.IssueDate = Trim(HelpDT.Rows(0).Item("IssueDate") & "")
                clsHlp.ExpiryDate = Trim(HelpDT.Rows(0).Item("ExpiryDate") & "")
                clsHlp.Bank = Trim(HelpDT.Rows(0).Item("Bank") & "")
                clsHlp.OpenBalType = Trim(HelpDT.Rows(0).Item("OpenBalType") & "")
                ' The value read from cusInitial is stored in Prefix.
                clsHlp.Prefix = Trim(HelpDT.Rows(0).Item("cusInitial") & "")
                clsHlp.TaxType = Trim(HelpDT.Rows(0).Item("TaxType") & "")
                clsHlp.TaxPer = VB.Val(HelpDT.Rows(0).Item("TaxPer") & "")
                clsHlp.WalkIN = Trim(HelpDT.Rows(0).Item("WalkIN") & "")
                clsHlp.TaxCat = Trim(HelpDT.Rows(0).Item("TaxCat") & "")
                clsHlp.RegType = Trim(HelpDT.Rows(0).Item("RegisterType") & "")
                clsHlp.StateId = VB.Val(HelpDT.Rows(0).Item("StateId") & "")
                clsHlp.CountryId = VB.Val(HelpDT.Rows(0).Item("CountryId") & "")
                clsHlp.StateCode = Trim(HelpDT.Rows(0).Item("StateCode") & "")

                ' The value read from Holdmail_Status is stored in hldmailstatus.
                clsHlp.hldmailstatus = Trim(HelpDT.Rows(0).Item("Holdmail_Status") & "")
                clsHlp.Cold_Call_Id = VB.Val(HelpDT.Rows(0).Item("Cold_Call_Id") & "")
                clsHlp.NatureOfTrans = Trim(HelpDT.Rows(0).Item("NatureOfTrans") & "")
                clsHlp.TransPer = VB.Val(HelpDT.Rows(0).Item("TransPer") & "")
                clsHlp.IGSTApplicable = Trim(HelpDT.Rows(0).Item("IGSTApplicable") & "")

                clsHlp.GPAY_NO = Trim(HelpDT.Rows(0).Item("GPAY_NO") & "")
                clsHlp.Distance = VB.Val(HelpDT.Rows(0).Item("Distance") & "")
                clsHlp.CustomerHo_id = VB.Val(HelpDT.Rows(0).Item("CustomerHo_id") & "")
                clsHlp.CustomerHO = Trim(HelpDT.Rows(0).Item("CustomerHO") & "")
                clsHlp.CustomerHo_Name = Trim(HelpDT.Rows(0).Item("CustomerHo_Name") & "")

                clsHlp.PurchaseMail_Pwd = Trim(HelpDT.Rows(0).Item("PurchaseMail_Pwd") & "")
                clsHlp.Webportal = Trim(HelpDT.Rows(0).Item("Webportal") & "")
                clsHlp.Credit_Limit_Flg = Trim(HelpDT.Rows(0).Item("Credit_Limit_Flg") & "")

                clsHlp.ClosingBal = VB.Val(HelpDT.Rows(0).Item("ClosingBal") & "")
                clsHlp.ClosingBalType = Trim(HelpDT.Rows(0).Item("ClosingBalType") & "")
                ' ClosingDate is not converted in the query, so this text is the column value's
                ' default string conversion, not the dd/mm/yyyy form used for the other dates.
                clsHlp.ClosingDate = Trim(HelpDT.Rows(0).Item("ClosingDate") & "")
                clsHlp.OnAccount = VB.Val(HelpDT.Rows(0).Item("OnAccount") & "")
                ' Ret is set last, so it is True only when every field above was copied without an
                ' exception.
                clsHlp.Ret = True

            End If
        Catch ex As Exception
            ' The full exception text is shown in a message box and the function still returns.
            ' Fields assigned before the failure keep their values and Ret stays False.
            MsgBox(ex.ToString)
        End Try
        ' Assigning to the function name sets the return value, either the filled record or the
        ' default one.
        ELMEVEX_CustomerHelp = clsHlp
    End Function
End Class
End Namespace
