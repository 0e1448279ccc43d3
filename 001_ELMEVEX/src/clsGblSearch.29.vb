' Opens a search dialog for proforma invoices or for delivery-challan product lines, and returns
' the chosen rows as typed values. Each function first fills the shared StrColName, StrColCap and
' StrColWidth arrays. It then builds HelpQry, appending the caller's StrCond and an Order by
' clause. Next it creates a help form, shows it modally only when PopulateControls returns True,
' and disposes it. After the form closes, the selection is read from HelpDT: the first two
' functions copy only row 0, while the multi variant copies every row into parallel arrays, and
' any exception during copying is shown in a message box instead of being raised.
Option Strict Off
Option Explicit On

Imports System
Imports VB = Microsoft.VisualBasic

Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and handed to the form. StrCond is spliced verbatim after the fixed
    ''' WHERE clause, so it must begin with a connective such as " and ". Ret comes back True only
    ''' when HelpDT holds at least one row after the dialog; if several rows are present, only the
    ''' first is used.
    ''' </summary>
    Public Function ELMEVEX_GetFromPIHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PIType
        ' ReDim takes an upper bound, so 33 gives slots 0 to 33. Names and captions fill slots 0
        ' to 32, one per select-list column in the same order.
        ReDim StrColName(33)
        ReDim StrColCap(33)
        ReDim StrColWidth(33)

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
        StrColName(14) = "NetAmount"
        StrColName(15) = "CurrencyId"
        StrColName(16) = "Currency"
        StrColName(17) = "Branch_Name"
        StrColName(18) = "User_Name"
        StrColName(19) = "User_Id"
        StrColName(20) = "EXCHANGE_RATE"
        StrColName(21) = "Approve"
        StrColName(22) = "ApproveDate"
        StrColName(23) = "Approve_By"
        StrColName(24) = "Bank_Id"
        StrColName(25) = "Bank_Name"
        StrColName(26) = "OtherChargers"
        StrColName(27) = "OtherChargersAED"
        StrColName(28) = "ExciseAmt"
        StrColName(29) = "Discount_Amount"
        StrColName(30) = "QuoType"
        StrColName(31) = "LpoNo"
        StrColName(32) = "LpoDate"

        StrColCap(0) = "Quotation_Id"
        ' Captions differ from the column names only at this index and the next: Quotation_No and
        ' Quotation_Date are labelled PI_No and PI_Date.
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
        StrColCap(14) = "NetAmount"
        StrColCap(15) = "CurrencyId"
        StrColCap(16) = "Currency"
        StrColCap(17) = "Branch_Name"
        StrColCap(18) = "User_Name"
        StrColCap(19) = "User_Id"
        StrColCap(20) = "EXCHANGE_RATE"
        StrColCap(21) = "Approve"
        StrColCap(22) = "ApproveDate"
        StrColCap(23) = "Approve_By"

        StrColCap(24) = "Bank_Id"
        StrColCap(25) = "Bank_Name"
        StrColCap(26) = "OtherChargers"
        StrColCap(27) = "OtherChargersAED"
        StrColCap(28) = "ExciseAmt"
        StrColCap(29) = "Discount_Amount"
        StrColCap(30) = "QuoType"
        StrColCap(31) = "LpoNo"
        StrColCap(32) = "LpoDate"

        ' Only Quotation_No (100), Quotation_Date (80) and Customer_Name (250) get a non-zero
        ' width.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 250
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

        ' DISTINCT is needed because the joins to tbl_CustomerLog_dtl and its user table can yield
        ' several rows per invoice while none of their columns is selected; those identical rows
        ' collapse into one. Style 103 renders the dates as dd/mm/yyyy text. The WHERE equalities
        ' on CM, CU and BRL drop invoices lacking a matching customer, currency or branch, even
        ' though CM is left-joined. The trailing spaces keep StrCond separated.
        HelpQry = "  select distinct Quotation_Id,Quotation_No ,convert(char(10),Quotation_Date,103) as Quotation_Date,QH.Customer_Id,CM.Customer_Code, CM.Customer_Name,BRL.Branch_Id,RefNo,Remarks,Payment,  Delivery,Tax,TotalAmount,VatAmount,NetAmount,QH.CurrencyId,  Currency,BRL.Branch_Name,isnull(TUM.User_Name,'') as User_Name,isnull(TUM.User_Id,'') as User_Id,QH.EXCHANGE_RATE,  QH.Approve, convert(varchar(10),QH.ApproveDate,103) as ApproveDate,QH.Approve_By,QH.Bank_Id,  isnull(BM.Customer_Name,'') as Bank_Name,OtherChargers,OtherChargersAED,ExciseAmt,Discount_Amount,QuoType,LpoNo,LpoDate from ELMEVEX_ProformaInvoice_Header as QH   Left outer join ELMEVEX_USER_MST as TUM on (QH.SalesMan_Id=TUM.User_Id)  Left outer join ELMEVEX_CUSTOMER_MST as BM on (QH.Bank_Id=BM.Customer_Id ) left outer join tbl_CustomerLog_dtl as CL on(QH.Customer_Id = CL.Customer_Id)  left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id   left outer join ELMEVEX_CUSTOMER_MST as CM on (CM.Customer_Id = QH.Customer_Id),ELMEVEX_COMPANY_BRANCH as BRL,  CurrencyMaster as CU where QH.Customer_Id=CM.Customer_Id  and QH.CurrencyId=CU.CurrencyId and QH.Branch_Id=BRL.Branch_Id  "

        ' Example: StrCond " and QH.Branch_Id = 2" yields "...QH.Branch_Id=BRL.Branch_Id   and
        ' QH.Branch_Id = 2 Order by Quotation_Id Desc", listing the highest Quotation_Id first.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Quotation_Id Desc"

        Dim ELMEVEX_PIObj As ELMEVEX_PIType
        Dim Frmhelp As New frmHelp

        ' The dialog is shown only when PopulateControls returns True, and Dispose runs in both
        ' cases. HelpDT is read below either way, so its contents at that point decide the result.
        If Frmhelp.PopulateControls(1, "Proforma Invoice Help", 1, Trim(StrDefText), True) = True Then
            Frmhelp.ShowDialog()
        End If
        Frmhelp.Dispose()
        Try
            ' With zero rows nothing is assigned, so Ret is never set True on this path.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_PIObj.Ret = True
                ELMEVEX_PIObj.Quotation_Id = Val(HelpDT.Rows(0).Item("Quotation_Id"))
                ELMEVEX_PIObj.Quotation_No = Trim(HelpDT.Rows(0).Item("Quotation_No"))
                ELMEVEX_PIObj.Quotation_Date = Trim(HelpDT.Rows(0).Item("Quotation_Date"))
                ELMEVEX_PIObj.Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                ELMEVEX_PIObj.Customer_Code = Trim(HelpDT.Rows(0).Item("Customer_Code"))
                ELMEVEX_PIObj.Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                ' Branch_Id is assigned again with Val further down, and that later value is the
                ' one returned.
                ELMEVEX_PIObj.Branch_Id = Trim(HelpDT.Rows(0).Item("Branch_Id"))
                ELMEVEX_PIObj.RefNo = Trim(HelpDT.Rows(0).Item("RefNo"))
                ' Appending "" turns a NULL (DBNull) into an empty string before Trim. Fields read
                ' with a bare Trim have no such guard, so a NULL there raises an exception that
                ' ends in the Catch.
                ELMEVEX_PIObj.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                ELMEVEX_PIObj.Payment = Trim(HelpDT.Rows(0).Item("Payment"))
                ELMEVEX_PIObj.Delivery = Trim(HelpDT.Rows(0).Item("Delivery"))
                ELMEVEX_PIObj.Tax = Trim(HelpDT.Rows(0).Item("Tax"))
                ELMEVEX_PIObj.TotalAmount = Trim(HelpDT.Rows(0).Item("TotalAmount"))
                ELMEVEX_PIObj.VatAmount = Trim(HelpDT.Rows(0).Item("VatAmount"))
                ELMEVEX_PIObj.NetAmount = Trim(HelpDT.Rows(0).Item("NetAmount"))
                ELMEVEX_PIObj.CurrencyId = Val(HelpDT.Rows(0).Item("CurrencyId"))
                ELMEVEX_PIObj.Currency = Trim(HelpDT.Rows(0).Item("Currency"))
                ELMEVEX_PIObj.Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                ELMEVEX_PIObj.Branch_Name = Trim(HelpDT.Rows(0).Item("Branch_Name"))
                ELMEVEX_PIObj.User_Name = Trim(HelpDT.Rows(0).Item("User_Name"))
                ' User_Name and User_Id come through isnull in the query. An invoice with no
                ' matching salesman therefore yields "" and, via Val, 0.
                ELMEVEX_PIObj.User_Id = Val(HelpDT.Rows(0).Item("User_Id"))
                ELMEVEX_PIObj.EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))
                ' Items 21 to 32 are read by position, matching the select list and StrColName
                ' order (21 is Approve, 32 is LpoDate). Adding or moving a query column before
                ' them shifts what these lines read.
                ELMEVEX_PIObj.Approve = Trim(HelpDT.Rows(0).Item(21))
                ELMEVEX_PIObj.ApproveDate = Trim(HelpDT.Rows(0).Item(22) & "")
                ELMEVEX_PIObj.Approve_By = Val(HelpDT.Rows(0).Item(23))

                ELMEVEX_PIObj.BankID = Val(HelpDT.Rows(0).Item(24))
                ELMEVEX_PIObj.BankName = Trim(HelpDT.Rows(0).Item(25))
                ELMEVEX_PIObj.OtherChargers = Val(HelpDT.Rows(0).Item(26))
                ELMEVEX_PIObj.OtherChargersAed = Val(HelpDT.Rows(0).Item(27))
                ELMEVEX_PIObj.ExciseAmt = Val(HelpDT.Rows(0).Item(28))
                ELMEVEX_PIObj.Dis_Amt = Val(HelpDT.Rows(0).Item(29))
                ELMEVEX_PIObj.QuoType = Trim(HelpDT.Rows(0).Item(30))
                ELMEVEX_PIObj.Lpono = Trim(HelpDT.Rows(0).Item(31) & "")
                ELMEVEX_PIObj.LpoDate = Trim(HelpDT.Rows(0).Item(32) & "")
            End If
        Catch Excep As Exception
            ' The full exception text is shown and Ret is forced False. Fields assigned before the
            ' failure stay in the returned value.
            MsgBox(Excep.ToString)
            ELMEVEX_PIObj.Ret = False
        End Try
        Return ELMEVEX_PIObj
    End Function

    ''' <summary>
    ''' Returns a single delivery-challan product line picked in the help form, following the same
    ''' build, show and read sequence as the proforma search. This query ends right after SaleQty
    ''' with no trailing space, so StrCond must itself start with a space, for example " and ...".
    ''' </summary>
    Public Function ELMEVEX_DCReturnHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "UOM_Id"
        StrColName(2) = "UOM_Description"
        StrColName(3) = "Quantity"
        StrColName(4) = "SaleQty"
        StrColName(5) = "Product_Details_Description"
        StrColName(6) = "Category_Id"
        StrColName(7) = "Category_Description"
        StrColName(8) = "ReturnQty"
        StrColName(9) = "CheckBoxSerialNo"

        StrColCap(0) = "Product_Details_Id"
        StrColCap(1) = "UOM_Id No"
        StrColCap(2) = "UOM_Description"
        StrColCap(3) = "Quantity"
        StrColCap(4) = "SaleQty"
        StrColCap(5) = "Product_Details_Description"
        StrColCap(6) = "Category_Id"
        StrColCap(7) = "Category_Description"
        StrColCap(8) = "ReceiveQty"
        StrColCap(9) = "CheckBoxSerialNo"

        ' Only Product_Details_Description gets a width (400).
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 400
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0

        ' The comma join to ELMEVEX_UOM_MST, with DCD.UOM_Id=UM.UOM_Id in WHERE, discards view
        ' rows that have no challan detail, so the left join behaves as an inner one. Quantity >
        ' SaleQty keeps only lines with quantity still unsold: Quantity 10 with SaleQty 7 is
        ' listed, while 10 with 10 is not.
        HelpQry = "select DCD.Product_Details_Id,DCD.UOM_Id,UM.UOM_Description,Quantity,SaleQty,Product_Details_Description,Category_Id,Category_Description,DCD.ReturnQty,PD.CheckBoxSerialNo from ELMEVEX_View_Product_Details as PD left outer join ELMEVEX_Delivery_Chellan_Detail as DCD on  DCD.Product_Details_Id=PD.Product_Details_Id,ELMEVEX_UOM_MST as UM  where DCD.UOM_Id=UM.UOM_Id and Quantity >   SaleQty"

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description"

        Dim ProductObj As ELMEVEX_ProductDetailsType
        Dim Frmhelp As New frmHelp

        ' The form is built with the product caption and StrDefText exactly as in the proforma
        ' search. HelpDT is read after Dispose whether or not the dialog was shown.
        If Frmhelp.PopulateControls(5, " Product Details Help", 1, Trim(StrDefText), True) = True Then
            Frmhelp.ShowDialog()
        End If
        Frmhelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ProductObj.Ret = True
                ProductObj.Product_Details_Id = Trim(HelpDT.Rows(0).Item("Product_Details_Id"))
                ProductObj.UOM_Id = Val(HelpDT.Rows(0).Item("UOM_Id"))
                ProductObj.UOM_Description = Trim(HelpDT.Rows(0).Item("UOM_Description"))
                ProductObj.Quantity = Val(HelpDT.Rows(0).Item("Quantity"))
                ProductObj.SaleQty = Val(HelpDT.Rows(0).Item("SaleQty"))
                ProductObj.Product_Details_Description = Trim(HelpDT.Rows(0).Item("Product_Details_Description"))
                ProductObj.Category_Id = Val(HelpDT.Rows(0).Item("Category_Id"))
                ProductObj.Category_Description = Trim(HelpDT.Rows(0).Item("Category_Description"))
                ' Column 8 is DCD.ReturnQty, captioned ReceiveQty on the form. It is read by
                ' position, so it depends on the select-list order.
                ProductObj.ReturnQty = Val(HelpDT.Rows(0).Item(8))
                ProductObj.CheckBoxSerialNo = Trim(HelpDT.Rows(0).Item("CheckBoxSerialNo"))

            End If
        Catch Excep As Exception
            MsgBox(Excep.ToString)
            ProductObj.Ret = False
        End Try
        Return ProductObj
    End Function

    ''' <summary>
    ''' Multi-row variant: it uses the same query plus ItemCode and shows frmHelpmulti, whose
    ''' PopulateControls here takes four arguments. Every row left in HelpDT becomes one index in
    ''' each returned array.
    ''' </summary>
    Public Function ELMEVEX_DCReturnHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsTypeMutli
        ReDim StrColName(11)
        ReDim StrColCap(11)
        ReDim StrColWidth(11)

        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "UOM_Id"
        StrColName(2) = "UOM_Description"
        StrColName(3) = "Quantity"
        StrColName(4) = "SaleQty"
        StrColName(5) = "Product_Details_Description"
        StrColName(6) = "Category_Id"
        StrColName(7) = "Category_Description"
        StrColName(8) = "ReturnQty"
        StrColName(9) = "CheckBoxSerialNo"
        StrColName(10) = "ItemCode"

        StrColCap(0) = "Product_Details_Id"
        StrColCap(1) = "UOM_Id No"
        StrColCap(2) = "UOM_Description"
        StrColCap(3) = "Quantity"
        StrColCap(4) = "SaleQty"
        StrColCap(5) = "Product_Details_Description"
        StrColCap(6) = "Category_Id"
        StrColCap(7) = "Category_Description"
        StrColCap(8) = "ReceiveQty"
        StrColCap(9) = "CheckBoxSerialNo"
        StrColCap(10) = "ItemCode"

        ' Column 0 (Product_Details_Id) gets width 20 here, while the single-row version gives it
        ' 0.
        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 400
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0

        HelpQry = "select DCD.Product_Details_Id,DCD.UOM_Id,UM.UOM_Description,Quantity,SaleQty,Product_Details_Description,Category_Id,Category_Description,DCD.ReturnQty,PD.CheckBoxSerialNo,ItemCode from ELMEVEX_View_Product_Details as PD left outer join ELMEVEX_Delivery_Chellan_Detail as DCD on  DCD.Product_Details_Id=PD.Product_Details_Id,ELMEVEX_UOM_MST as UM  where DCD.UOM_Id=UM.UOM_Id and Quantity >   SaleQty"

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description"

        Dim ProductObj As ELMEVEX_ProductDetailsTypeMutli
        Dim Frmhelp As New frmHelpmulti

        If Frmhelp.PopulateControls(5, " Product Details Help", 1, Trim(StrDefText)) = True Then
            Frmhelp.ShowDialog()
        End If
        Frmhelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim ItemIndex As Integer
                ' The arrays are sized from the row count. For example, 3 rows give ItemIndex 2
                ' and arrays with slots 0 to 2, so index i in every array describes the same row
                ' i.
                ItemIndex = HelpDT.Rows.Count - 1
                ReDim ProductObj.Product_Details_Id(ItemIndex)
                ReDim ProductObj.UOM_Id(ItemIndex)
                ReDim ProductObj.UOM_Description(ItemIndex)
                ReDim ProductObj.Quantity(ItemIndex)
                ReDim ProductObj.SaleQty(ItemIndex)
                ReDim ProductObj.Product_Details_Description(ItemIndex)
                ReDim ProductObj.Category_Id(ItemIndex)
                ReDim ProductObj.Category_Description(ItemIndex)
                ReDim ProductObj.ReturnQty(ItemIndex)
                ReDim ProductObj.CheckBoxSerialNo(ItemIndex)
                ReDim ProductObj.ItemCode(ItemIndex)

                ' Fields are copied by name except ReturnQty, which is read from column 8 as in
                ' the single-row version. A NULL in any bare-Trim column throws and stops the
                ' loop.
                For i As Integer = 0 To ItemIndex
                    ProductObj.Product_Details_Id(i) = Trim(HelpDT.Rows(i).Item("Product_Details_Id"))
                    ProductObj.UOM_Id(i) = Val(HelpDT.Rows(i).Item("UOM_Id"))
                    ProductObj.UOM_Description(i) = Trim(HelpDT.Rows(i).Item("UOM_Description"))
                    ProductObj.Quantity(i) = Val(HelpDT.Rows(i).Item("Quantity"))
                    ProductObj.SaleQty(i) = Val(HelpDT.Rows(i).Item("SaleQty"))
                    ProductObj.Product_Details_Description(i) = Trim(HelpDT.Rows(i).Item("Product_Details_Description"))
                    ProductObj.Category_Id(i) = Val(HelpDT.Rows(i).Item("Category_Id"))
                    ProductObj.Category_Description(i) = Trim(HelpDT.Rows(i).Item("Category_Description"))
                    ProductObj.ReturnQty(i) = Val(HelpDT.Rows(i).Item(8))
                    ProductObj.CheckBoxSerialNo(i) = Trim(HelpDT.Rows(i).Item("CheckBoxSerialNo"))
                    ProductObj.ItemCode(i) = Trim(HelpDT.Rows(i).Item("ItemCode"))
                Next
                ' Ret is set only after every row has copied. If a row throws, the Catch shows the
                ' message and never assigns Ret, and the arrays are returned partly filled.
                ProductObj.Ret = True
            End If
        Catch Excep As Exception
            MsgBox(Excep.ToString)
        End Try
        Return ProductObj
    End Function

 End Class
End Namespace
