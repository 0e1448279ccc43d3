' Each function here drives one lookup dialog, and every one follows the same order of calls. It
' fills the shared StrColName, StrColCap and StrColWidth arrays and the HelpQry text. It then
' creates a frmHelp and shows it only when PopulateControls returns True, and disposes it. Last,
' it reads the first row of the shared HelpDT table into a result record whose Ret field marks a
' pick. Because these globals are overwritten on every call, the arrays and HelpQry must be set
' before PopulateControls runs, and HelpDT is read only after the form is disposed.
Imports System.Data.SqlClient
Imports ELMEVEXRefind.clsRetAuxillary


Namespace ELMEVEX
Partial Public Class clsGblSearch


    Public Function ELMEVEX_PaymentReceiptRegisterHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PaymentReceiptType
        'To Populate the Controls

        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

        StrColName(0) = "Mode_Of_Payment_No"
        StrColName(1) = "Payment_Receipt_Id"
        StrColName(2) = "Payment_Receipt_No"
        StrColName(3) = "Prefix"
        StrColName(4) = "Payment_Receipt_Date"
        StrColName(5) = "Customer_Id"
        StrColName(6) = "Customer_Name"
        StrColName(7) = "Customer_Code"
        StrColName(8) = "Mode_Of_Payment"
        StrColName(9) = "Payment_Receipt_Amount"
        StrColName(10) = "Mode_Of_Payment_Date"
        StrColName(11) = "Bank_Name"
        StrColName(12) = "Deposit_Bank_Id"
        StrColName(13) = "Remarks"
        StrColName(14) = "Type"
        StrColName(15) = "AgainstBill"
        StrColName(16) = "Branch_Id"
        StrColName(17) = "Branch_Name"
        StrColName(18) = "Pdc"
        StrColName(19) = "PdcDate"


        StrColCap(0) = "Cheque No"
        StrColCap(1) = "Receipt Id"
        StrColCap(2) = "Receipt No"
        StrColCap(3) = "Receipt No" 'prefix
        StrColCap(4) = "Receipt Date"
        StrColCap(5) = "Customer Id"
        StrColCap(6) = "Ledger"
        StrColCap(7) = "Customer Code"
        StrColCap(8) = "Mode Of Payment"
        StrColCap(9) = "Receipt Amount"
        StrColCap(10) = "Payment Date"
        StrColCap(11) = "Bank Name"
        StrColCap(12) = "Deposit Bank Id"
        StrColCap(13) = "Narration"
        StrColCap(14) = "Type"
        StrColCap(15) = "AgainstBill"
        StrColCap(16) = "Branch_Id"
        StrColCap(17) = "Branch_Name"
        StrColCap(18) = "Pdc"
        StrColCap(19) = "PdcDate"

        ' Only Cheque No, Prefix and Receipt Amount get a nonzero width. The other seventeen
        ' columns are still fetched so they can be copied into the result below.
        StrColWidth(0) = 100 'Cheque No
        StrColWidth(1) = 0 'Receipt Id
        StrColWidth(2) = 0 'Receipt No
        StrColWidth(3) = 100 'Prefix
        StrColWidth(4) = 0 'Receipt Date
        StrColWidth(5) = 0 'Customer Id
        StrColWidth(6) = 0 'Ledger
        StrColWidth(7) = 0 'Customer Code
        StrColWidth(8) = 0 'Mode Of Payment
        StrColWidth(9) = 150 'Receipt Amount
        StrColWidth(10) = 0 'Payment Date
        StrColWidth(11) = 0 'Bank Name
        StrColWidth(12) = 0 'Deposit Bank Id
        StrColWidth(13) = 0 'Narration
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0 'Branch_Id
        StrColWidth(17) = 0 'Branch_Name
        StrColWidth(18) = 0 'Pdc
        StrColWidth(19) = 0 'PdcDate


        ' The join to the detail table yields one row per detail line of a receipt, so DISTINCT
        ' folds a receipt back to a single row. Style 103 renders the three dates as dd/mm/yyyy
        ' text, which is why they are later read as strings. Customer_Name and Customer_Code are
        ' selected as literal empty strings, so those result fields are always blank here.
        HelpQry = " select distinct Mode_Of_Payment_No,PRH.Payment_Receipt_Id,Payment_Receipt_No,PRH.prefix,Convert(varchar(10),Payment_Receipt_Date,103)" & _
            " as Payment_Receipt_Date,PRH.Customer_Id,'' as Customer_Name,'' as Customer_Code, " & _
            " Mode_Of_Payment,Payment_Receipt_Amount,Convert(varchar(10),Mode_Of_Payment_Date,103)" & _
            " as Mode_Of_Payment_Date,Bank_Name,Deposit_Bank_Id,Remarks,PRH.Type,PRH.AgainstBill," & _
            "BRL.Branch_Id,BRL.Branch_Name,PRH.Pdc,Convert(varchar(10),PRH.PdcDate,103) as PdcDate " & _
            " from ELMEVEX_PAYMENT_RECEIPT_HEADER as PRH," &
            "elmevex_payment_receipt_detail as PRD," &
            "ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_CUSTOMER_MST as CM" & _
            " Where PRD.LedgerId=CM.Customer_Id  and PRH.Branch_Id=BRL.Branch_Id" & _
            " AND  PRD.payment_receipt_id=PRH.payment_receipt_id "

        ' StrCond is pasted directly after the last join predicate with no separator. A non-empty
        ' condition must therefore begin with its own " and ", for example " and PRH.Branch_Id=3".
        HelpQry += StrCond
        HelpQry += " Order by Payment_Receipt_Id Desc"

        Dim ELMEVEX_PaymentReceiptMstTyp As Global.ELMEVEX.clsGblSearch.ELMEVEX_PaymentReceiptType

        Dim Helpfrm As New frmHelp
        ' The dialog is shown only when PopulateControls reports success. Either way the form is
        ' disposed before HelpDT is inspected.
        If Helpfrm.PopulateControls(0, "Account Receipt Help", 1, Trim(StrDefText), True) = True Then
            Helpfrm.ShowDialog()
        End If
        Helpfrm.Dispose()


        Try
            ' An empty HelpDT means nothing was picked. There is no Else branch, so Ret is simply
            ' left unset and the record is returned with its fields unassigned.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_PaymentReceiptMstTyp.Payment_Receipt_Id = Val(HelpDT.Rows(0)("Payment_Receipt_Id"))
                ELMEVEX_PaymentReceiptMstTyp.Payment_Receipt_No = Trim(HelpDT.Rows(0)("Payment_Receipt_No"))
                ' Items 4, 10 and 19 are read by position, and they line up with
                ' Payment_Receipt_Date, Mode_Of_Payment_Date and PdcDate in the SELECT order.
                ' Reordering the query's columns would silently load the wrong values into these
                ' three fields.
                ELMEVEX_PaymentReceiptMstTyp.Payment_Receipt_Date = Trim(HelpDT.Rows(0).Item(4))
                ' Appending "" turns a DBNull into an empty string before Val or Trim, so a null
                ' column yields 0 or "" rather than an exception.
                ELMEVEX_PaymentReceiptMstTyp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id") & "")
                ELMEVEX_PaymentReceiptMstTyp.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_PaymentReceiptMstTyp.Customer_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                ELMEVEX_PaymentReceiptMstTyp.Mode_Of_Payment = Trim(HelpDT.Rows(0)("Mode_Of_Payment"))
                ELMEVEX_PaymentReceiptMstTyp.Payment_Receipt_Amount = Val(HelpDT.Rows(0)("Payment_Receipt_Amount") & "")
                ELMEVEX_PaymentReceiptMstTyp.Mode_Of_Payment_No = Trim(HelpDT.Rows(0)("Mode_Of_Payment_No") & "")
                ELMEVEX_PaymentReceiptMstTyp.Mode_Of_Payment_Date = Trim(HelpDT.Rows(0).Item(10) & "")
                ELMEVEX_PaymentReceiptMstTyp.Bank_Name = Trim(HelpDT.Rows(0)("Bank_Name") & "")
                ELMEVEX_PaymentReceiptMstTyp.Deposit_Bank_Id = Val(HelpDT.Rows(0)("Deposit_Bank_Id") & "")
                ELMEVEX_PaymentReceiptMstTyp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                ELMEVEX_PaymentReceiptMstTyp.Type = Trim(HelpDT.Rows(0)("Type") & "")
                ' AgainstBill is copied without the "" guard or Trim. A value that cannot be
                ' converted to the field's type raises an exception, and the Catch then returns
                ' whatever fields were already filled, with Ret still unset.
                ELMEVEX_PaymentReceiptMstTyp.AgainstBill = HelpDT.Rows(0)("AgainstBill")
                ELMEVEX_PaymentReceiptMstTyp.Prefix = Trim(HelpDT.Rows(0)("Prefix") & "")
                ELMEVEX_PaymentReceiptMstTyp.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id") & "")
                ELMEVEX_PaymentReceiptMstTyp.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                ELMEVEX_PaymentReceiptMstTyp.Pdc = Trim(HelpDT.Rows(0)("Pdc") & "")
                ELMEVEX_PaymentReceiptMstTyp.PdcDate = Trim(HelpDT.Rows(0).Item(19) & "")
                ELMEVEX_PaymentReceiptMstTyp.Ret = True
            End If
        Catch ex As Exception
            ' An error is only reported in a message box and then swallowed; the function still
            ' returns the partly filled record.
            MsgBox(ex.ToString)
        End Try
        Return ELMEVEX_PaymentReceiptMstTyp
    End Function


    Public Function CountMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnActive As Boolean = True) As CountType
        'To Populate the Controls

        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)

        StrColName(0) = "CountId"
        StrColName(1) = "Counts"
        StrColName(2) = "CntCns"
        StrColName(3) = "Reed"
        StrColName(4) = "Pick"

        StrColCap(0) = "Count Id"
        StrColCap(1) = "Counts"
        StrColCap(2) = "Counts Construction"
        StrColCap(3) = "Reed"
        StrColCap(4) = "Pick"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        ' Only the Counts Construction column gets a width, so the grid shows a single wide
        ' column.
        StrColWidth(2) = 520
        StrColWidth(3) = 0
        StrColWidth(4) = 0

        Dim CountTyp As Global.ELMEVEX.clsGblSearch.CountType
        Dim StrActive As String

        ' The flag becomes the literal stored in the Active column: True filters on Active='Y' and
        ' False on Active='N'. Inactive and active counts are therefore never listed together.
        If blnActive Then
            StrActive = "Y"
        Else
            StrActive = "N"
        End If

        ' ISNULL replaces NULL text with an empty string, so the Trim calls below need no ""
        ' guard. These columns carry no aliases, which is why the result is read by position
        ' rather than by name.
        HelpQry = " Select CountId, isnull(Counts,''),isnull(CntCns,''),isnull(Reed,''), isnull(Pick,'') From   tblCountMst Where Active='" & Trim(StrActive) & "'"
        HelpQry += " Order by CountId Desc"

        Dim Helpfrm As New frmHelp
        If Helpfrm.PopulateControls(2, "Count Construction Help", 1, Trim(StrDefText), True) = True Then
            Helpfrm.ShowDialog()
        End If
        Helpfrm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                CountTyp.Ret = True
                ' Positions 0 to 4 follow the SELECT order CountId, Counts, CntCns, Reed, Pick.
                CountTyp.CountId = Val(HelpDT.Rows(0).Item(0))
                CountTyp.Count = Trim(HelpDT.Rows(0).Item(1))
                CountTyp.CntCns = Trim(HelpDT.Rows(0).Item(2))
                CountTyp.Reed = Trim(HelpDT.Rows(0).Item(3))
                CountTyp.Pick = Trim(HelpDT.Rows(0).Item(4))
            Else
                CountTyp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return CountTyp
    End Function


    Public Function BuyerHelp(Optional ByVal StrDefText As String = "", Optional ByVal BlnChkBuyerLog As Boolean = False, Optional ByVal GroupBuyerid As Integer = 0) As BuyerType
        'To Populate the Controls


        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)

        StrColName(0) = "BuyerId"
        StrColName(1) = "Buyer"
        StrColName(2) = "ShCode"
        StrColName(3) = "Agent"
        StrColName(4) = "AgShort"
        StrColName(5) = "PortFolio"
        StrColName(6) = "BufferDays"

        StrColCap(0) = "Buyer Id"
        StrColCap(1) = "Buyer"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Agent"
        StrColCap(4) = "AgShort Code"
        StrColCap(5) = "PortFolio"
        StrColCap(6) = "BufferDays"


        StrColWidth(0) = 0
        StrColWidth(1) = 210
        StrColWidth(2) = 80
        StrColWidth(3) = 210
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        ' The "Where 1=1" lets each optional filter below be appended as " and ..." without
        ' checking whether a filter came before it.
        HelpQry = " Select BuyerId, Buyer, ShCode,Agent,AgShort,PortFolio,BufferDays From   BuyAgent Where 1=1 "
        ' A group id of zero or less adds no group filter. For example, GroupBuyerid 7 adds " and
        ' GBuyerid=7".
        If Val(GroupBuyerid) > 0 Then
            HelpQry = HelpQry & " and GBuyerid=" & Val(GroupBuyerid)
        End If
        If BlnChkBuyerLog Then
            ' strBuyerIds is placed directly after "in", so it must already be a parenthesised
            ' list. For example, "(3,8)" gives " and BuyerId in (3,8)".
            HelpQry = HelpQry & " and BuyerId in " & gblUserDet.strBuyerIds
        End If
        HelpQry += " Order by BuyerId Desc"

        Dim BuyerTyp As Global.ELMEVEX.clsGblSearch.BuyerType

        Dim Helpfrm As New frmHelp

        ' The label's visibility simply follows BlnChkBuyerLog, so it appears exactly when the
        ' list is restricted by strBuyerIds.
        If BlnChkBuyerLog = True Then
            Helpfrm.lblLog.Visible = True
        Else
            Helpfrm.lblLog.Visible = False
        End If


        If Helpfrm.PopulateControls(1, "Buyer Selection ", 1, Trim(StrDefText), True) = True Then
            Helpfrm.ShowDialog()
        End If
        Helpfrm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                BuyerTyp.Ret = True
                BuyerTyp.Buyer = Trim(HelpDT.Rows(0).Item(1))
                ' Item 0 is BuyerId and item 1 is Buyer, matching the SELECT order. Items 2 to 6
                ' are guarded with "" because those columns may be null.
                BuyerTyp.BuyerId = Val(HelpDT.Rows(0).Item(0))
                BuyerTyp.ShCode = Trim(HelpDT.Rows(0).Item(2) & "")
                BuyerTyp.Agent = Trim(HelpDT.Rows(0).Item(3) & "")
                BuyerTyp.AgShCode = Trim(HelpDT.Rows(0).Item(4) & "")
                BuyerTyp.PortFolio = Trim(HelpDT.Rows(0).Item(5) & "")
                BuyerTyp.BufferDays = Val(HelpDT.Rows(0).Item(6) & "")
            Else
                BuyerTyp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Unlike the receipt and MOQ lookups, a failure here explicitly clears Ret, so callers
            ' can rely on Ret alone.
            BuyerTyp.Ret = False
        End Try
        Return BuyerTyp
    End Function

    Public Function BuyerAgentHelp(Optional ByVal StrDefText As String = "") As clsGblSearch.BuyerType
        'To Populate the Controls

        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        StrColName(0) = "Name"
        StrColName(1) = "Shcode"
        StrColName(2) = "Type"

        StrColCap(0) = "Buyer/Agent"
        StrColCap(1) = "ShortCode"
        StrColCap(2) = "Type"


        StrColWidth(0) = 300
        StrColWidth(1) = 80
        StrColWidth(2) = 120


        ' BuyAgentview supplies a Name, short code and Type per row. Only Name is copied back into
        ' the result.
        HelpQry = " Select Name, Shcode, Type From   BuyAgentview "

        HelpQry += " Order by Name Asc"

        ' The local reuses the BuyerType record, but only Ret and Buyer are assigned. The
        ' remaining fields, such as BuyerId and Agent, stay at their defaults.
        Dim BuyerHelp As clsGblSearch.BuyerType

        Dim Helpfrm As New frmHelp
        ' The third argument is 0 here, while the other lookups in this file pass 1.
        If Helpfrm.PopulateControls(1, "Buyer/Agent Help", 0, Trim(StrDefText), True) = True Then
            Helpfrm.ShowDialog()
        End If
        Helpfrm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                BuyerHelp.Ret = True
                BuyerHelp.Buyer = Trim(HelpDT.Rows(0).Item(0))
            Else
                BuyerHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return BuyerHelp
    End Function

    Public Function ELMEVEX_MOQHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MOQNewType
        'To Populate the Controls

        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)

        ' Only indexes 0 to 2 are assigned, matching the three columns the query selects.
        StrColName(0) = "MOQ_Id"
        StrColName(1) = "Branch_Id"
        StrColName(2) = "Branch_Name"

        StrColCap(0) = "MOQ_Id Id"
        StrColCap(1) = "Branch_Id Id"
        StrColCap(2) = "Branch_Name"

        StrColWidth(0) = 80
        StrColWidth(1) = 0
        StrColWidth(2) = 150


        ' StrCond follows the branch join predicate directly, so it must begin with " and " when
        ' it is used.
        HelpQry = " SELECT MOQ_Id,TM.Branch_Id,BM.Branch_Name  FROM ELMEVEX_MOQ_Header_MST AS TM,ELMEVEX_COMPANY_BRANCH AS BM " & _
        " WHERE BM.Branch_Id=TM.Branch_Id"


        HelpQry += StrCond
        HelpQry += " Order by TM. MOQ_Id Desc"

        Dim ELMEVEX_MOQMstTyp As Global.ELMEVEX.clsGblSearch.ELMEVEX_MOQNewType

        Dim Helpfrm As New frmHelp
        If Helpfrm.PopulateControls(0, "MOQ HELP", 1, Trim(StrDefText), True) = True Then
            Helpfrm.ShowDialog()
        End If
        Helpfrm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set only on a hit. With no row it is left unset, and a failure in the
                ' Catch also leaves it as last assigned.
                ELMEVEX_MOQMstTyp.Ret = True

                ELMEVEX_MOQMstTyp.MOQ_Id = Val(HelpDT.Rows(0)("MOQ_Id"))
                ELMEVEX_MOQMstTyp.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                ELMEVEX_MOQMstTyp.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ELMEVEX_MOQMstTyp
    End Function

    Public Function ELMEVEX_CompanyHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CompanyType
        'To Populate the Controls

        ReDim StrColName(20)
        ReDim StrColCap(20)
        ReDim StrColWidth(20)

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

        StrColWidth(0) = 0
        ' Only Company Name and Company Code are given widths. All other fetched columns still
        ' feed the result record.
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

        ' The current user's restriction is always appended after the caller's StrCond. The query
        ' is therefore limited to companies linked to gblUserId through TBl_Companylog_Dtl, even
        ' when StrCond is empty.
        StrCond = StrCond & " and U.User_Id = " & gblUserId

        ' The trailing "1=1" gives the appended StrCond, which always begins with " and
        ' U.User_Id", a predicate to follow.
        HelpQry = "select c.Company_Id,c.Company_Name,c.Company_Code,Contact_Person," & _
        " Address1,Address2,Area_Code,C.City," & _
        " C.Zip_Code,State,Country, Phone,Fax,c.EmailId,TNGST,CST,TIN_No,WebSit,Remarks,Banner,Active " & _
        " from ELMEVEX_COMPANY_MST as c, " & _
        " TBl_Companylog_Dtl as CD,Elmevex_user_mst as u where   CD.Company_Id=c.Company_Id and u.user_id=cd.userid and 1=1"
        HelpQry += StrCond
        HelpQry += " Order by c.Company_Name asc"

        Dim ELMEVEX_CompanyMstTyp As Global.ELMEVEX.clsGblSearch.ELMEVEX_CompanyType

        Dim Helpfrm As New frmHelp
        If Helpfrm.PopulateControls(1, "Company Help", 1, Trim(StrDefText), True) = True Then
            Helpfrm.ShowDialog()
        End If
        Helpfrm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_CompanyMstTyp.Ret = True

                ELMEVEX_CompanyMstTyp.Company_Id = Val(HelpDT.Rows(0)("Company_Id"))
                ELMEVEX_CompanyMstTyp.Company_Name = Trim(HelpDT.Rows(0)("Company_Name"))
                ' Company_Code is passed through Val, so only a leading number survives. For
                ' example, "12AB" becomes 12 and "AB12" becomes 0.
                ELMEVEX_CompanyMstTyp.Company_Code = Val(HelpDT.Rows(0)("Company_Code") & "")
                ELMEVEX_CompanyMstTyp.Contact_Person = Trim(HelpDT.Rows(0)("Contact_Person") & "")
                ELMEVEX_CompanyMstTyp.Address1 = Trim(HelpDT.Rows(0)("Address1") & "")
                ELMEVEX_CompanyMstTyp.Address2 = Trim(HelpDT.Rows(0)("Address2") & "")
                ELMEVEX_CompanyMstTyp.Area_Code = Trim(HelpDT.Rows(0)("Area_Code") & "")
                ELMEVEX_CompanyMstTyp.City = Trim(HelpDT.Rows(0)("City") & "")
                ELMEVEX_CompanyMstTyp.Zip_Code = Trim(HelpDT.Rows(0)("Zip_Code") & "")
                ELMEVEX_CompanyMstTyp.State = Trim(HelpDT.Rows(0)("State") & "")
                ELMEVEX_CompanyMstTyp.Country = Trim(HelpDT.Rows(0)("Country") & "")
                ELMEVEX_CompanyMstTyp.Phone = Trim(HelpDT.Rows(0)("Phone") & "")
                ELMEVEX_CompanyMstTyp.Fax = Trim(HelpDT.Rows(0)("Fax") & "")
                ELMEVEX_CompanyMstTyp.EmailId = Trim(HelpDT.Rows(0)("EmailId") & "")
                ELMEVEX_CompanyMstTyp.TNGST = Trim(HelpDT.Rows(0)("TNGST") & "")
                ELMEVEX_CompanyMstTyp.CST = Trim(HelpDT.Rows(0)("CST") & "")
                ELMEVEX_CompanyMstTyp.TIN_No = Trim(HelpDT.Rows(0)("TIN_No") & "")
                ELMEVEX_CompanyMstTyp.WebSit = Trim(HelpDT.Rows(0)("WebSit") & "")
                ELMEVEX_CompanyMstTyp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                ELMEVEX_CompanyMstTyp.Banner = Trim(HelpDT.Rows(0)("Banner") & "")
                ELMEVEX_CompanyMstTyp.Active = Trim(HelpDT.Rows(0)("Active") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' On an error Ret is cleared even if it was already set to True above, so a half-read
            ' company is never reported as selected.
            ELMEVEX_CompanyMstTyp.Ret = False
        End Try
        Return ELMEVEX_CompanyMstTyp

    End Function

End Class
End Namespace
