' Builds a multi-select lookup for proforma invoices and returns the chosen rows as parallel
' arrays. The method fills the column name, caption and width arrays and the HelpQry SQL text,
' which are declared outside this method. It then opens a frmHelpmulti dialog and, after the
' dialog closes, reads HelpDT into an ELMEVEX_ProInvTypeMulti result. The arrays and query are set
' before the form is created, and HelpDT is only read after the form is disposed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Web
Imports System.Security.Cryptography
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Proforma Invoice Help(Multiple)"
    ''' <summary>
    ''' StrDefText is trimmed and passed to the form as its default text. StrCond is pasted
    ''' unchanged between the WHERE clause and the ORDER BY, so it must start with its own
    ''' connector: for example " and QH.Customer_Id=5" gives "...QH.Branch_Id=BRL.Branch_Id  and
    ''' QH.Customer_Id=5 Order by Quotation_Id Desc". If no rows come back, the result is returned
    ''' with Ret and every array at their defaults.
    ''' </summary>
    Public Function ELMEVEX_PIMultiHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProInvTypeMulti

        ' Upper bound 42 gives slots 0 to 42, and entries 0 to 41 are filled below. Name, caption
        ' and width at the same index describe one grid column.
        StrColName = New Object(42) {}
        StrColCap = New Object(42) {}
        StrColWidth = New Object(42) {}

        ' The names follow the SELECT list's aliases in the same order, so each index equals the
        ' column's position in a HelpDT row. The copy loop depends on this when it reads columns
        ' by number.
        StrColName(0) = "Quotation_Id"
        StrColName(1) = "Quotation_No"
        StrColName(2) = "Quotation_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Customer_Code"
        StrColName(5) = "Customer_Name"
        StrColName(6) = "Branch_Id"
        StrColName(7) = "RefNo"
        StrColName(8) = "Remarks"
        StrColName(9) = "Payment"
        StrColName(10) = "Delivery"
        StrColName(11) = "Tax"
        StrColName(12) = "TotalAmount"
        StrColName(13) = "VatAmount"
        StrColName(14) = "CurrencyId"
        StrColName(15) = "Currency"
        StrColName(16) = "Branch_Name"
        StrColName(17) = "User_Name"
        StrColName(18) = "User_Id"
        StrColName(19) = "EXCHANGE_RATE"
        StrColName(20) = "Approve"
        StrColName(21) = "ApproveDate"
        StrColName(22) = "Approve_By"
        StrColName(23) = "Bank_Id"
        StrColName(24) = "Bank_Name"
        StrColName(25) = "OtherChargers"
        StrColName(26) = "OtherChargersAED"
        StrColName(27) = "ExciseAmt"
        StrColName(28) = "Discount_Amount"
        StrColName(29) = "QuoType"
        StrColName(30) = "LpoNo"
        StrColName(31) = "LpoDate"
        StrColName(32) = "RoundOff"
        StrColName(33) = "RoundOffAmt"
        StrColName(34) = "Paydetails"
        StrColName(35) = "RegisterType"
        StrColName(36) = "CBranch_Name"
        StrColName(37) = "CBranch_id"
        StrColName(38) = "Contact_Person"
        StrColName(39) = "Contact_Phone"
        StrColName(40) = "BillDisc"
        StrColName(41) = "NetAmount"

        ' Captions match the names except where header text differs, such as index 1 showing
        ' "PI_No" for Quotation_No and index 36 showing "Customer Branch".
        StrColCap(0) = "Quotation_Id"
        StrColCap(1) = "PI_No"
        StrColCap(2) = "PI_Date"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Customer_Code"
        StrColCap(5) = "Customer_Name"
        StrColCap(6) = "Branch_Id"
        StrColCap(7) = "RefNo"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "Payment"
        StrColCap(10) = "Delivery"
        StrColCap(11) = "Tax"
        StrColCap(12) = "TotalAmount"
        StrColCap(13) = "VatAmount"
        StrColCap(14) = "CurrencyId"
        StrColCap(15) = "Currency"
        StrColCap(16) = "Branch_Name"
        StrColCap(17) = "User Name"
        StrColCap(18) = "User Id"
        StrColCap(19) = "EXCHANGE_RATE"
        StrColCap(20) = "Approve"
        StrColCap(21) = "ApproveDate"
        StrColCap(22) = "Approve_By"
        StrColCap(23) = "Bank_Id"
        StrColCap(24) = "Bank_Name"
        StrColCap(25) = "OtherChargers"
        StrColCap(26) = "OtherChargersAED"
        StrColCap(27) = "ExciseAmt"
        StrColCap(28) = "Discount_Amount"
        StrColCap(29) = "QuoType"
        StrColCap(30) = "LpoNo"
        StrColCap(31) = "LpoDate"
        StrColCap(32) = "RoundOff"
        StrColCap(33) = "RoundOffAmt"
        StrColCap(34) = "Paydetails"
        StrColCap(35) = "RegisterType"
        StrColCap(36) = "Customer Branch"
        StrColCap(37) = "CBranch_id"
        StrColCap(38) = "Contact_Person"
        StrColCap(39) = "Contact_Phone"
        StrColCap(40) = "BillDisc"
        StrColCap(41) = "Net Amount"

        ' Indexes 0, 1, 2, 5, 36 and 41 get a nonzero width. The zero-width columns are still in
        ' the query and are still copied into the result.
        StrColWidth(0) = 20
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 200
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
        StrColWidth(36) = 180
        StrColWidth(37) = 0
        StrColWidth(38) = 0
        StrColWidth(39) = 0
        StrColWidth(40) = 0
        StrColWidth(41) = 70

        ' DISTINCT is needed because the joins to the detail table and the customer log can repeat
        ' a header row, and none of their columns are selected. The WHERE conditions make the
        ' comma-joined branch and currency tables, and the customer join, behave as inner joins.
        ' An invoice without a matching customer, company branch or currency therefore never
        ' appears. Dates come back as dd/mm/yyyy text (style 103), and isnull supplies '' or 0 for
        ' optional joined values.
        HelpQry = "  select distinct qh.Quotation_Id,qh.Quotation_No ,convert(char(10),Quotation_Date,103) as Quotation_Date,QH.Customer_Id," &
                      "CM.Customer_Code, CM.Customer_Name,BRL.Branch_Id,RefNo,Remarks,Payment, " &
                      " Delivery,Tax,TotalAmount,VatAmount,QH.CurrencyId, " &
                      " Currency,BRL.Branch_Name,isnull(TUM.User_Name,'') as User_Name,isnull(TUM.User_Id,'') as User_Id,QH.EXCHANGE_RATE, " &
                      " QH.Approve, convert(varchar(10),QH.ApproveDate,103) as ApproveDate,QH.Approve_By,QH.Bank_Id, " &
                      " isnull(BM.Customer_Name,'') as Bank_Name,OtherChargers,OtherChargersAED,ExciseAmt,Discount_Amount,QuoType,LpoNo,LpoDate,RoundOff," &
                      "RoundOffAmt,QH.Paydetails,CM.RegisterType,isnull(tbm.Branch_Name,'') as CBranch_Name,isnull(tbm.Branch_id,0) as CBranch_id," &
                      "isnull(TBM.Contact_Person,'') as Contact_Person  ,isnull(TBM.Phone,'') as Contact_Phone,isnull(BillDisc,0) as BillDisc" &
                      ",NetAmount  from ELMEVEX_ProformaInvoice_Header as QH   " &
                      "left outer join ELMEVEX_ProformaInvoice_detail as qd on (qh.Quotation_Id=qd.Quotation_Id) " &
                      "Left outer join ELMEVEX_USER_MST as TUM on (QH.SalesMan_Id=TUM.User_Id)  " &
                      "Left outer join ELMEVEX_CUSTOMER_MST as BM on (QH.Bank_Id=BM.Customer_Id ) " &
                      "left outer join tbl_CustomerLog_dtl as CL on(QH.Customer_Id = CL.Customer_Id)  " &
                      "left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id   " &
                      " Left outer join ELMEVEX_BRANCH_MST as TBM on (TBM.Branch_Id = QH.PIcusbranchId) " &
                      " left outer join ELMEVEX_CUSTOMER_MST as CM on (CM.Customer_Id = QH.Customer_Id)," & "ELMEVEX_COMPANY_BRANCH as BRL, " &
                      " CurrencyMaster as CU where QH.Customer_Id=CM.Customer_Id  and QH.CurrencyId=CU.CurrencyId and QH.Branch_Id=BRL.Branch_Id  "
        ' StrCond is appended as raw SQL text with no quoting.
        HelpQry = HelpQry & StrCond
        ' Newest invoices, by highest Quotation_Id, are listed first.
        HelpQry = HelpQry & " Order by Quotation_Id Desc"

        Dim i As Integer
        With ELMEVEX_PIMultiHelp
            ' A new form is created for each call and disposed once the dialog returns.
            Dim frmHelp As New frmHelpmulti()

            ' The dialog is shown only when PopulateControls returns True. Otherwise the code goes
            ' straight to reading HelpDT.
            If frmHelp.PopulateControls(1, "Proforma Invoice Help", 1, (Trim(StrDefText))) = True Then
                Call frmHelp.ShowDialog()
            End If
            ' The form is disposed whether or not it was shown.
            frmHelp.Dispose()
            Try
                ' If HelpDT has no rows, the function leaves early and Ret keeps its default. A
                ' HelpDT of Nothing raises an exception here, which the Catch below reports.
                If HelpDT.Rows.Count = 0 Then
                    Exit Function
                End If

                ' cnt is the last row index. For example, 3 rows give cnt = 2, and each array is
                ' sized to hold indexes 0 to 2.
                Dim cnt As Integer = HelpDT.Rows.Count - 1
                'Set up the array with a known upper bound
                ReDim .Quotation_Id(cnt)
                ReDim .Quotation_No(cnt)
                ReDim .Quotation_Date(cnt)
                ReDim .Customer_Id(cnt)
                ReDim .Customer_Code(cnt)
                ReDim .Customer_Name(cnt)
                ReDim .Branch_Id(cnt)
                ReDim .RefNo(cnt)
                ReDim .Remarks(cnt)
                ReDim .Payment(cnt)
                ReDim .Delivery(cnt)
                ReDim .Tax(cnt)
                ReDim .TotalAmount(cnt)
                ReDim .VatAmount(cnt)
                ReDim .CurrencyId(cnt)
                ReDim .Currency(cnt)
                ReDim .Branch_Name(cnt)
                ReDim .User_Name(cnt)
                ReDim .User_Id(cnt)
                ReDim .EXCHANGE_RATE(cnt)
                ReDim .Approve(cnt)
                ReDim .ApproveDate(cnt)
                ReDim .Approve_By(cnt)
                ReDim .BankID(cnt)
                ReDim .BankName(cnt)
                ReDim .OtherChargers(cnt)
                ReDim .OtherChargersAed(cnt)
                ReDim .QuoType(cnt)
                ReDim .ExciseAmt(cnt)
                ReDim .Dis_Amt(cnt)
                ReDim .Lpono(cnt)
                ReDim .LpoDate(cnt)
                ReDim .RoundOff(cnt)
                ReDim .RoundOffAmt(cnt)
                ReDim .Paydetails(cnt)
                ReDim .RegisterType(cnt)
                ReDim .CBranch_Name(cnt)
                ReDim .CBranch_id(cnt)
                ReDim .Contact_Person(cnt)
                ReDim .Contact_Phone(cnt)
                ReDim .BillDisc(cnt)
                ReDim .NetAmount(cnt)

                ' Row i of HelpDT fills slot i of every array, so the same index across arrays
                ' describes one invoice.
                For i = 0 To cnt
                    ' Val turns the cell's text into a number. Trim turns a cell into a string,
                    ' which fails on a database NULL.
                    .Quotation_Id(i) = Val(HelpDT.Rows(i).Item("Quotation_Id"))
                    .Quotation_No(i) = Trim(HelpDT.Rows(i).Item("Quotation_No"))
                    .Quotation_Date(i) = Trim(HelpDT.Rows(i).Item("Quotation_Date"))
                    .Customer_Id(i) = Val(HelpDT.Rows(i).Item("Customer_Id"))
                    .Customer_Code(i) = Trim(HelpDT.Rows(i).Item("Customer_Code"))
                    .Customer_Name(i) = Trim(HelpDT.Rows(i).Item("Customer_Name"))
                    .Branch_Id(i) = Trim(HelpDT.Rows(i).Item("Branch_Id"))
                    .RefNo(i) = Trim(HelpDT.Rows(i).Item("RefNo"))
                    ' Concatenating "" turns a NULL cell into an empty string before Trim, so
                    ' Remarks, ApproveDate, LpoNo and LpoDate tolerate NULLs. Other text fields
                    ' rely on the query's isnull, or on columns that are never NULL. A NULL
                    ' elsewhere throws, and the Catch reports it.
                    .Remarks(i) = Trim(HelpDT.Rows(i).Item("Remarks") & "")

                    .Payment(i) = Trim(HelpDT.Rows(i).Item("Payment"))
                    .Delivery(i) = Trim(HelpDT.Rows(i).Item("Delivery"))
                    .Tax(i) = Trim(HelpDT.Rows(i).Item("Tax"))
                    .TotalAmount(i) = Trim(HelpDT.Rows(i).Item("TotalAmount"))
                    .VatAmount(i) = Trim(HelpDT.Rows(i).Item("VatAmount"))
                    .CurrencyId(i) = Val(HelpDT.Rows(i).Item("CurrencyId"))

                    .Currency(i) = Trim(HelpDT.Rows(i).Item("Currency"))
                    ' Branch_Id is set a second time from Val, replacing the trimmed text stored a
                    ' few lines above.
                    .Branch_Id(i) = Val(HelpDT.Rows(i).Item("Branch_Id"))
                    ' From here most cells are read by position rather than name. Index 16 is
                    ' Branch_Name because of the SELECT order, so adding or reordering SELECT
                    ' columns shifts these reads.
                    .Branch_Name(i) = Trim(HelpDT.Rows(i).Item(16))
                    .User_Name(i) = Trim(HelpDT.Rows(i).Item("User_Name"))
                    .User_Id(i) = Val(HelpDT.Rows(i).Item("User_Id"))
                    ' The rate is stored as text rounded to two decimals. For example, 3.6725
                    ' becomes "3.67".
                    .EXCHANGE_RATE(i) = Format(Val(HelpDT.Rows(i).Item("EXCHANGE_RATE")), "#0.00")
                    .Approve(i) = Trim(HelpDT.Rows(i).Item(20))
                    .ApproveDate(i) = Trim(HelpDT.Rows(i).Item(21) & "")
                    .Approve_By(i) = Val(HelpDT.Rows(i).Item(22))
                    .BankID(i) = Val(HelpDT.Rows(i).Item(23))
                    .BankName(i) = Trim(HelpDT.Rows(i).Item(24))
                    .OtherChargers(i) = Val(HelpDT.Rows(i).Item(25))
                    .OtherChargersAed(i) = Val(HelpDT.Rows(i).Item(26))
                    .ExciseAmt(i) = Val(HelpDT.Rows(i).Item(27))
                    .Dis_Amt(i) = Val(HelpDT.Rows(i).Item(28))
                    .QuoType(i) = Trim(HelpDT.Rows(i).Item(29))
                    .Lpono(i) = Trim(HelpDT.Rows(i).Item(30) & "")
                    .LpoDate(i) = Trim(HelpDT.Rows(i).Item(31) & "")
                    .RoundOff(i) = Trim(HelpDT.Rows(i).Item(32))
                    .RoundOffAmt(i) = Val(HelpDT.Rows(i).Item(33))
                    .Paydetails(i) = Trim(HelpDT.Rows(i).Item(34))
                    .RegisterType(i) = Trim(HelpDT.Rows(i).Item(35))
                    .CBranch_Name(i) = Trim(HelpDT.Rows(i).Item(36))
                    .CBranch_id(i) = Trim(HelpDT.Rows(i).Item(37))
                    .Contact_Person(i) = Trim(HelpDT.Rows(i).Item("Contact_Person"))
                    .Contact_Phone(i) = Trim(HelpDT.Rows(i).Item("Contact_Phone"))
                    .BillDisc(i) = Val(HelpDT.Rows(i).Item("BillDisc"))
                    .NetAmount(i) = Trim(HelpDT.Rows(i).Item("NetAmount"))

                Next

                ' Ret becomes True only after every row has been copied without an exception.
                .Ret = True
            Catch exp As Exception
                ' Any exception is shown in a message box. The result is then returned with Ret
                ' unset and the arrays possibly only partly filled.
                MsgBox(exp.ToString)
            End Try

        End With
    End Function
#End Region
End Class
End Namespace
