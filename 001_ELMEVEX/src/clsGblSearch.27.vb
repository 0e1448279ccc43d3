' Two lookup routines open a modal help dialog over proforma invoice headers and return the row
' the user picked as a typed result. Each routine first fills the shared column arrays StrColName,
' StrColCap and StrColWidth and the shared query string HelpQry. It then calls
' frmHelp.PopulateControls and ShowDialog, disposes the dialog, and reads the selection from the
' shared HelpDT table. Because that state is shared across the class, it has to be set up before
' the dialog is created, and HelpDT has to be read before any other help call replaces it. The
' first routine returns the full header, and the second returns only identity and customer fields.
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Proforma Invoice Help Member"

    '------------------------- Proforma Invoice Help ---------------------

    Public Function ELMEVEX_PIHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PIType
        ' ReDim without Preserve throws away whatever an earlier help call left in the shared
        ' arrays. The bound of 44 gives slots 0 to 44, but only 0 to 43 are filled below.
        ReDim StrColName(44)
        ReDim StrColCap(44)
        ReDim StrColWidth(44)
        ' The slot order follows the SELECT column order in HelpQry. The reading code further down
        ' takes columns 21 to 34 by position, so any column added or moved in the query has to be
        ' mirrored here and there.
        StrColName(0) = "Quotation_Id" : StrColName(1) = "Quotation_No" : StrColName(2) = "Quotation_Date" : StrColName(3) = "Customer_Id" : StrColName(4) = "Customer_Code" : StrColName(5) = "Customer_Name"
        StrColName(6) = "Branch_Id" : StrColName(7) = "RefNo" : StrColName(8) = "Remarks" : StrColName(9) = "Payment" : StrColName(10) = "Delivery" : StrColName(11) = "Tax" : StrColName(12) = "TotalAmount"
        StrColName(13) = "VatAmount" : StrColName(14) = "NetAmount" : StrColName(15) = "CurrencyId" : StrColName(16) = "Currency" : StrColName(17) = "Branch_Name" : StrColName(18) = "User_Name" : StrColName(19) = "User_Id"
        StrColName(20) = "EXCHANGE_RATE" : StrColName(21) = "Approve" : StrColName(22) = "ApproveDate" : StrColName(23) = "Approve_By" : StrColName(24) = "Bank_Id" : StrColName(25) = "Bank_Name" : StrColName(26) = "OtherChargers"
        StrColName(27) = "OtherChargersAED" : StrColName(28) = "ExciseAmt" : StrColName(29) = "Discount_Amount" : StrColName(30) = "QuoType" : StrColName(31) = "LpoNo" : StrColName(32) = "LpoDate"
        StrColName(33) = "TBM.Branch_Id" : StrColName(34) = "TBM.Branch_Name" : StrColName(35) = "department" : StrColName(36) = "RoundOff" : StrColName(37) = "RoundOffAmt" : StrColName(38) = "Paymode" : StrColName(39) = "Paydetails"
        StrColName(40) = "Warehouse_id" : StrColName(41) = "Warehouse_Name" : StrColName(42) = "igstapplicable" : StrColName(43) = "RegisterType"

        ' The captions repeat the column names slot for slot, except that slots 1 and 2 are
        ' relabelled PI_No and PI_Date.
        StrColCap(0) = "Quotation_Id" : StrColCap(1) = "PI_No" : StrColCap(2) = "PI_Date" : StrColCap(3) = "Customer_Id" : StrColCap(4) = "Customer_Code" : StrColCap(5) = "Customer_Name"
        StrColCap(6) = "Branch_Id" : StrColCap(7) = "RefNo" : StrColCap(8) = "Remarks" : StrColCap(9) = "Payment" : StrColCap(10) = "Delivery" : StrColCap(11) = "Tax" : StrColCap(12) = "TotalAmount"
        StrColCap(13) = "VatAmount" : StrColCap(14) = "NetAmount" : StrColCap(15) = "CurrencyId" : StrColCap(16) = "Currency" : StrColCap(17) = "Branch_Name"
        StrColCap(18) = "User_Name" : StrColCap(19) = "User_Id" : StrColCap(20) = "EXCHANGE_RATE" : StrColCap(21) = "Approve" : StrColCap(22) = "ApproveDate" : StrColCap(23) = "Approve_By" : StrColCap(24) = "Bank_Id" : StrColCap(25) = "Bank_Name" : StrColCap(26) = "OtherChargers"
        StrColCap(27) = "OtherChargersAED" : StrColCap(28) = "ExciseAmt" : StrColCap(29) = "Discount_Amount" : StrColCap(30) = "QuoType" : StrColCap(31) = "LpoNo" : StrColCap(32) = "LpoDate"
        StrColCap(33) = "TBM.Branch_Id" : StrColCap(34) = "TBM.Branch_Name" : StrColCap(35) = "department" : StrColCap(36) = "RoundOff" : StrColCap(37) = "RoundOffAmt" : StrColCap(38) = "Paymode" : StrColCap(39) = "Paydetails"
        StrColCap(40) = "Warehouse_id" : StrColCap(41) = "Warehouse_Name" : StrColCap(42) = "igstapplicable" : StrColCap(43) = "RegisterType"

        ' Only slots 1, 2, 5 and 31 get non-zero widths (100, 80, 250 and 80). Every other column
        ' is given width 0.
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 80 : StrColWidth(3) = 0 : StrColWidth(4) = 0
        StrColWidth(5) = 250 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0
        StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0
        StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0
        StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0 : StrColWidth(24) = 0
        StrColWidth(25) = 0 : StrColWidth(25) = 0 : StrColWidth(26) = 0 : StrColWidth(27) = 0 : StrColWidth(28) = 0
        StrColWidth(29) = 0 : StrColWidth(30) = 0 : StrColWidth(31) = 80 : StrColWidth(32) = 0 : StrColWidth(33) = 0 : StrColWidth(34) = 0 : StrColWidth(35) = 0
        StrColWidth(36) = 0 : StrColWidth(37) = 0 : StrColWidth(38) = 0 : StrColWidth(39) = 0
        StrColWidth(40) = 0 : StrColWidth(41) = 0 : StrColWidth(42) = 0 : StrColWidth(43) = 0

        ' Style 103 in convert returns Quotation_Date, ApproveDate and LpoDate as dd/mm/yyyy text
        ' rather than dates. The isnull wrappers turn a missing salesman, bank, round-off amount
        ' or register type into '' or 0. The WHERE test QH.Customer_Id=CM.Customer_Id makes the CM
        ' left join behave as an inner join, and BRL and CU are comma-joined and filtered the same
        ' way. A header with no matching customer, currency or company branch therefore never
        ' appears. The CL and UM joins add no selected columns but can repeat rows, and DISTINCT
        ' collapses those repeats.
        HelpQry = "  select distinct Quotation_Id,Quotation_No " & _
                                ",convert(char(10),Quotation_Date,103) as Quotation_Date,QH.Customer_Id," & _
                                "CM.Customer_Code, CM.Customer_Name,BRL.Branch_Id,RefNo,Remarks,Payment, " & _
                                " Delivery,Tax,TotalAmount,VatAmount,NetAmount,QH.CurrencyId, " & _
                                " Currency,BRL.Branch_Name,isnull(TUM.User_Name,'') as User_Name,isnull(TUM.User_Id,'') as User_Id,QH.EXCHANGE_RATE, " & _
                                " QH.Approve, convert(varchar(10),QH.ApproveDate,103) as ApproveDate,QH.Approve_By,QH.Bank_Id, " & _
                                " isnull(BM.Customer_Name,'') as Bank_Name,OtherChargers,OtherChargersAED,ExciseAmt,Discount_Amount,QuoType,LpoNo,convert(char(10),LpoDate,103) as LpoDate,TBM.Branch_Id,TBM.Branch_Name as CusBranchName,QH.department as department" & _
                                ",RoundOff,isnull(RoundOffAmt,0) as RoundOffAmt,Paymode,Paydetails,QH.Warehouse_Id,TUW.Warehouse_Name,qh.igstapplicable,isnull(cm.RegisterType,'') as RegisterType " & _
                                " from ELMEVEX_ProformaInvoice_Header as QH  " & _
                                " Left outer join ELMEVEX_USER_MST as TUM on (QH.SalesMan_Id=TUM.User_Id) " & _
                                " Left outer join ELMEVEX_COMPANY_WAREHOUSE as TUW on (QH.Warehouse_Id=TUW.Warehouse_Id) " & _
                                " Left outer join ELMEVEX_BRANCH_MST as TBM on (TBM.Branch_Id = QH.PIcusbranchId)" & _
                                " Left outer join ELMEVEX_CUSTOMER_MST as BM on (QH.Bank_Id=BM.Customer_Id ) left outer join tbl_CustomerLog_dtl as CL on(QH.Customer_Id = CL.Customer_Id) " & _
                                " left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id  " & _
                                " left outer join ELMEVEX_CUSTOMER_MST as CM on (CM.Customer_Id = QH.Customer_Id),ELMEVEX_COMPANY_BRANCH as BRL, " & _
                                " CurrencyMaster as CU where QH.Customer_Id=CM.Customer_Id " & _
                                " and QH.CurrencyId=CU.CurrencyId and QH.Branch_Id=BRL.Branch_Id  "
        ' StrCond is appended right after the existing WHERE conditions, so a caller's fragment
        ' needs its own leading AND.
        HelpQry &= StrCond
        ' Sorting Quotation_Id descending lists the newest headers first.
        HelpQry &= " Order by Quotation_Id Desc"

        Dim Retvals As ELMEVEX_PIType
        Dim ldlg As New frmHelp
        ' The trimmed default text is handed to the dialog. The dialog is shown only when
        ' PopulateControls reports True.
        If ldlg.PopulateControls(1, "Proforma Invoice Help", 1, (Trim(StrDefText)), True) = True Then
            ldlg.ShowDialog()
        End If
        ' The form is disposed before the result is read, so the selection is taken only from
        ' HelpDT and not from the dialog.
        ldlg.Dispose()
        Try
            ' When HelpDT has no rows, nothing is assigned, Ret is never set to True, and Retvals
            ' is returned as declared.
            If HelpDT.Rows.Count <> 0 Then
                Retvals.Ret = True
                ' Val returns 0 for text that does not start with a number, so non-numeric ids
                ' come back as 0 rather than failing.
                Retvals.Quotation_Id = Val(HelpDT.Rows(0)("Quotation_Id"))
                ' CLng raises an error if Quotation_No is not numeric. That error lands in the
                ' Catch below.
                Retvals.Quotation_No = CLng(Trim(HelpDT.Rows(0)("Quotation_No")))
                Retvals.Quotation_Date = Trim(HelpDT.Rows(0)("Quotation_Date"))
                Retvals.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                Retvals.Customer_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                Retvals.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                Retvals.Branch_Id = CLng(Trim(HelpDT.Rows(0)("Branch_Id")))
                Retvals.RefNo = Trim(HelpDT.Rows(0)("RefNo"))
                Retvals.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                Retvals.Payment = Trim(HelpDT.Rows(0)("Payment"))
                Retvals.Delivery = Trim(HelpDT.Rows(0)("Delivery"))
                Retvals.Tax = Trim(HelpDT.Rows(0)("Tax"))
                Retvals.TotalAmount = Trim(HelpDT.Rows(0)("TotalAmount"))
                Retvals.VatAmount = Trim(HelpDT.Rows(0)("VatAmount"))
                Retvals.NetAmount = Trim(HelpDT.Rows(0)("NetAmount"))
                Retvals.CurrencyId = Val(HelpDT.Rows(0)("CurrencyId"))
                Retvals.Currency = Trim(HelpDT.Rows(0)("Currency"))
                Retvals.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                Retvals.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                Retvals.User_Name = Trim(HelpDT.Rows(0)("User_Name"))
                Retvals.User_Id = Val(HelpDT.Rows(0)("User_Id"))
                ' The rate is formatted to two decimals, so a stored 3.6725 comes back as "3.67".
                Retvals.EXCHANGE_RATE = Format(Val(HelpDT.Rows(0)("EXCHANGE_RATE")), "#0.00")
                ' Columns 21 to 32 are read by position and must line up with the SELECT order.
                ' Appending "" turns a DBNull into an empty string before Trim or Val sees it.
                Retvals.Approve = Trim(HelpDT.Rows(0)(21) & "") 'api approve 
                Retvals.ApproveDate = Trim(HelpDT.Rows(0)(22) & "") ' aapi date 
                Retvals.Approve_By = Val(HelpDT.Rows(0)(23) & "")  'aappi_by 
                Retvals.BankID = Val(HelpDT.Rows(0)(24))  'bank_id
                Retvals.BankName = Trim(HelpDT.Rows(0)(25))  'bank_name 
                Retvals.OtherChargers = Val(HelpDT.Rows(0)(26))  'other charges
                Retvals.OtherChargersAed = Val(HelpDT.Rows(0)(27))  'OtherChargersAED
                Retvals.ExciseAmt = Val(HelpDT.Rows(0)(28))  'EXCISE AMOUNT
                Retvals.Dis_Amt = Val(HelpDT.Rows(0)(29))   'Discount_Amount
                Retvals.QuoType = Trim(HelpDT.Rows(0)(30))  'QuoType
                Retvals.Lpono = Trim(HelpDT.Rows(0)(31) & "")  'LPONO
                Retvals.LpoDate = Trim(HelpDT.Rows(0)(32) & "")  'LPODATE
                ' Columns 33 and 34 come from the TBM left join on PIcusbranchId and are DBNull
                ' when the header has no customer branch. In that case they fall back to 0 and an
                ' empty name.
                If IsDBNull(HelpDT.Rows(0)(33)) Then
                    Retvals.CusBranchid = Val(0)
                Else
                    Retvals.CusBranchid = Val(HelpDT.Rows(0)(33))
                End If
                If IsDBNull(HelpDT.Rows(0)(34)) Then
                    Retvals.CusBranch = Trim("")
                Else
                    Retvals.CusBranch = Trim(HelpDT.Rows(0)(34))
                End If
                Retvals.department = Trim(HelpDT.Rows(0)("department"))
                Retvals.RoundOff = Trim(HelpDT.Rows(0)("RoundOff"))
                Retvals.RoundoffAmt = Val(HelpDT.Rows(0)("RoundOffAmt"))
                Retvals.PayMode = Trim(HelpDT.Rows(0)("Paymode"))
                Retvals.Paydetails = Trim(HelpDT.Rows(0)("Paydetails"))
                ' The warehouse columns come from a left join, and appending "" gives 0 and an
                ' empty name when no warehouse matches.
                Retvals.Warehouse_id = Val(HelpDT.Rows(0)("Warehouse_Id") & "")
                Retvals.Warehouse_Name = Trim(HelpDT.Rows(0)("Warehouse_Name") & "")
                Retvals.igstapplicable = Trim(HelpDT.Rows(0)("igstapplicable"))
                Retvals.RegisterType = Trim(HelpDT.Rows(0)("RegisterType"))
            End If
        Catch ex As Exception
            ' A failed conversion or a DBNull reaching Trim shows the full exception text and
            ' clears Ret. Fields assigned before the failure keep their values.
            MsgBox(ex.ToString)
            Retvals.Ret = False
        End Try
        Return Retvals
    End Function

#End Region

#Region "Proforma Invoice Help base on header only Member"

    '------------------------- Proforma Invoice Help ---------------------

    Public Function ELMEVEX_PIheaderHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PIheaderType
        ' The arrays are resized to the same bound as in the full help, but only slots 0 to 6 are
        ' filled. The remaining slots keep their defaults after ReDim.
        ReDim StrColName(44)
        ReDim StrColCap(44)
        ReDim StrColWidth(44)
        StrColName(0) = "Quotation_Id" : StrColName(1) = "Quotation_No" : StrColName(2) = "Quotation_Date" : StrColName(3) = "Customer_Id" : StrColName(4) = "Customer_Code" : StrColName(5) = "Customer_Name" : StrColName(6) = "NetAmount"
        StrColCap(0) = "Quotation_Id" : StrColCap(1) = "PI No" : StrColCap(2) = "PI Date" : StrColCap(3) = "Customer_Id" : StrColCap(4) = "Customer_Code" : StrColCap(5) = "Customer Name" : StrColCap(6) = "Net Amount"
        ' Quotation_Id, Customer_Id and Customer_Code get width 0. PI number, date, customer name
        ' and net amount get widths 100, 80, 250 and 100.
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 80 : StrColWidth(3) = 0 : StrColWidth(4) = 0
        StrColWidth(5) = 250 : StrColWidth(6) = 100

        ' This lighter query skips the currency, branch, bank and warehouse joins, so headers are
        ' not dropped for missing masters. "where 1=1" lets StrCond start with AND. The CL and UM
        ' joins contribute no columns, and DISTINCT removes the duplicates they can add.
        HelpQry = "  select distinct Quotation_Id,Quotation_No " & _
                                ",convert(char(10),Quotation_Date,103) as Quotation_Date,QH.Customer_Id," & _
                                "CM.Customer_Code, CM.Customer_Name,NetAmount  " & _
                                " from ELMEVEX_ProformaInvoice_Header as QH  " & _
                                " left outer join tbl_CustomerLog_dtl as CL on(QH.Customer_Id = CL.Customer_Id) " & _
                                " left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id  " & _
                                " left outer join ELMEVEX_CUSTOMER_MST as CM on (CM.Customer_Id = QH.Customer_Id) " & _
                                " where 1=1 "
        HelpQry &= StrCond
        HelpQry &= " Order by Quotation_Id Desc"

        Dim Retvals As ELMEVEX_PIheaderType
        Dim ldlg As New frmHelp
        ' The dialog is driven the same way as in the full help. The result is again read from
        ' HelpDT after the form is disposed.
        If ldlg.PopulateControls(1, "Proforma Invoice Help", 1, (Trim(StrDefText)), True) = True Then
            ldlg.ShowDialog()
        End If
        ldlg.Dispose()
        Try
            ' Only the first six columns are copied into the result. NetAmount is shown in the
            ' grid but not returned.
            If HelpDT.Rows.Count <> 0 Then
                Retvals.Ret = True
                Retvals.Quotation_Id = Val(HelpDT.Rows(0)("Quotation_Id"))
                ' CLng raises on a non-numeric Quotation_No, and the Catch below reports that
                ' error.
                Retvals.Quotation_No = CLng(Trim(HelpDT.Rows(0)("Quotation_No")))
                Retvals.Quotation_Date = Trim(HelpDT.Rows(0)("Quotation_Date"))
                Retvals.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                Retvals.Customer_Code = Trim(HelpDT.Rows(0)("Customer_Code"))
                Retvals.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
            End If
        Catch ex As Exception
            ' Any conversion or DBNull error is shown as the full exception text, and Retvals is
            ' still returned afterwards.
            MsgBox(ex.ToString)
        End Try
        Return Retvals
    End Function

#End Region


End Class
End Namespace
