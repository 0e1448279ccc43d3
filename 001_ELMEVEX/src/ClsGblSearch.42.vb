' Two purchase order lookups that share one pattern, with the second adding the product detail
' columns to the first. Each fills the shared StrColName, StrColCap and StrColWidth arrays and the
' HelpQry text, then opens a frmHelp dialog. Afterwards it copies the first row of the shared
' HelpDT table into an ELMEVEX_POType. The arrays and query must be set before frmHelp is created,
' and HelpDT is read only after the dialog has closed and been disposed. Because of this shared
' state, one lookup must finish before another starts.
Imports System.Data.SqlClient
Imports System.Math

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog. StrCond is added to the query as raw SQL.
    ''' The result is returned through the function name's implicit variable, so an empty HelpDT
    ''' returns the structure's default values with Ret left unset.
    ''' </summary>
    Public Function PO_Categoryhelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POType
        ' ReDim without Preserve throws away whatever an earlier lookup left in these shared
        ' arrays. Bound 20 gives 21 slots (0 to 20), and only 0 to 19 are filled here.
        ReDim StrColName(20), StrColCap(20), StrColWidth(20)
        StrColName(0) = "PO_Id"
        StrColName(1) = "PO_No"
        StrColName(2) = "PO_Date"
        StrColName(3) = "Supplier_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "Remarks"
        StrColName(7) = "Total_Amount"
        StrColName(8) = "Discount_Amount"
        StrColName(9) = "VAT_Amount"
        StrColName(10) = "CST_Amount"
        StrColName(11) = "Net_Amount"
        StrColName(12) = "CurrencyId"
        StrColName(13) = "Currency"
        StrColName(14) = "Branch_Id"
        StrColName(15) = "Branch_Name"
        StrColName(16) = "AmountinAED"
        StrColName(17) = "EXCHANGE_RATE"
        StrColName(18) = "Category_Id"
        StrColName(19) = "Category_Description"

        ' Captions follow the same index order as StrColName, so index 4 labels the Customer_Name
        ' column as "Supplier Name".
        StrColCap(0) = "PO Id"
        StrColCap(1) = "PO No"
        StrColCap(2) = "PO Date"
        StrColCap(3) = "Supplier Id"
        StrColCap(4) = "Supplier Name"
        StrColCap(5) = "Supplier Code"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "Total Amount"
        StrColCap(8) = "Discount Amount"
        StrColCap(9) = "VAT Amount"
        StrColCap(10) = "CST Amount"
        StrColCap(11) = "Net Amount"
        StrColCap(12) = "CurrencyId"
        StrColCap(13) = "Currency"
        StrColCap(14) = "Branch_Id"
        StrColCap(15) = "Branch_Name"
        StrColCap(16) = "AmountinAED"
        StrColCap(17) = "EXCHANGE_RATE"
        StrColCap(18) = "Category_Id"
        StrColCap(19) = "Category_Description"


        ' Every column has width 0 except Category_Description at index 19, which is 200 wide.
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 0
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
        StrColWidth(19) = 200


        ' The PO_Date style is 103, so SQL Server returns the date as ten characters of text in
        ' day/month/year order, and it is later copied with Trim rather than as a date. Distinct
        ' applies to the whole selected row. A PO whose detail lines all fall in one category
        ' collapses to one row, but lines in two categories give two rows for the same PO_ID.
        HelpQry = " " & _
                   "SELECT Distinct PD.PO_ID,PO_NO,Convert(varchar(10),PO_DATE,103) as PO_DATE,PH.SUPPLIER_ID,Customer_Name,Customer_Code,REMARKS,TOTAL_AMOUNT," & _
                   " DISCOUNT_AMOUNT,VAT_AMOUNT,CST_AMOUNT,NET_AMOUNT,PH.CurrencyId,Currency,BRL.Branch_Id,BRL.Branch_Name,AmountinAED,EXCHANGE_RATE,PCM.Category_Id,PCM.Category_Description" & _
                   " FROM  ELMEVEX_PO_Detail as PD inner join ELMEVEX_PO_HEADER AS PH on PD.PO_Id =  PH.PO_Id,ELMEVEX_CUSTOMER_MST AS SM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_PRODUCT_CATEGORY_MST as PCM ,ELMEVEX_Product_Details_MST as PDM" & _
                   " WHERE PH.SUPPLIER_ID = SM.Customer_Id and PH.CurrencyId=CU.CurrencyId and PH.Company_Id=BRL.Company_Id and PH.Branch_Id=BRL.Branch_Id and PDM.Category_Id = PCM.Category_Id and   PD.Product_Details_Id= PDM.Product_Details_Id "

        ' The WHERE clause already ends with a condition, so StrCond must start with a connective
        ' such as " and ". An empty StrCond leaves the query unchanged.
        HelpQry += StrCond
        ' Highest PO_ID first, and this is added after StrCond so any caller condition stays
        ' inside the WHERE clause.
        HelpQry += " Order by PO_ID Desc"
        Dim H As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Either way the form is
        ' disposed before HelpDT is read.
        If H.PopulateControls(19, " Purchase Order Help", 1, Trim(StrDefText), True) = True Then H.ShowDialog()
        H.Dispose()
        Try
            ' Only row 0 is used, so any other rows in HelpDT are ignored.
            If HelpDT.Rows.Count <> 0 Then
                ' Val reads leading digits and stops at the first character it cannot parse. For
                ' example, Val("123A") gives 123 and Val("A1") gives 0, and Supplier_Code is
                ' converted the same way.
                PO_Categoryhelp.PO_Id = Val(HelpDT.Rows(0)("PO_ID"))
                PO_Categoryhelp.PO_No = Val(HelpDT.Rows(0)("PO_NO"))
                ' Text columns go through Trim. A null database value here raises an exception,
                ' which the Catch below reports.
                PO_Categoryhelp.PO_Date = Trim(HelpDT.Rows(0)("PO_DATE"))
                PO_Categoryhelp.Supplier_Id = Val(HelpDT.Rows(0)("SUPPLIER_ID"))
                PO_Categoryhelp.Supplier_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                PO_Categoryhelp.Supplier_Code = Val(HelpDT.Rows(0)("Customer_Code"))
                PO_Categoryhelp.Remarks = Trim(HelpDT.Rows(0)("REMARKS"))
                PO_Categoryhelp.Total_Amount = Val(HelpDT.Rows(0)("TOTAL_AMOUNT"))
                PO_Categoryhelp.Discount_Amount = Val(HelpDT.Rows(0)("DISCOUNT_AMOUNT"))
                PO_Categoryhelp.VAT_Amount = Val(HelpDT.Rows(0)("VAT_AMOUNT"))
                PO_Categoryhelp.CST_Amount = Val(HelpDT.Rows(0)("CST_AMOUNT"))
                PO_Categoryhelp.Net_Amount = Val(HelpDT.Rows(0)("NET_AMOUNT"))
                PO_Categoryhelp.CurrencyId = Val(HelpDT.Rows(0)("CurrencyId"))
                PO_Categoryhelp.Currency = Trim(HelpDT.Rows(0)("Currency"))
                PO_Categoryhelp.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                PO_Categoryhelp.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                PO_Categoryhelp.AmountinAED = Val(HelpDT.Rows(0)("AmountinAED"))
                PO_Categoryhelp.EXCHANGE_RATE = Val(HelpDT.Rows(0)("EXCHANGE_RATE"))
                PO_Categoryhelp.Category_Id = Val(HelpDT.Rows(0)("Category_Id"))
                PO_Categoryhelp.Category_Description = Trim(HelpDT.Rows(0)("Category_Description"))
                ' Ret is set only after every field has been copied. If a conversion throws
                ' part-way, the earlier fields stay filled but Ret is not set.
                PO_Categoryhelp.Ret = True

            End If
        Catch ex As Exception
            ' The full exception text is shown to the user and the partly filled structure is
            ' still returned.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same flow as PO_Categoryhelp, but the query and the result also carry Product_Details_Id and
    ''' Product_Details_Description.
    ''' </summary>
    Public Function ELMEVEX_POHelpcategory(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POType
        ' Bound 22 gives 23 slots, and indexes 0 to 21 are filled. The indexes shared with
        ' PO_Categoryhelp keep the same columns.
        ReDim StrColName(22), StrColCap(22), StrColWidth(22)
        StrColName(0) = "PO_Id"
        StrColName(1) = "PO_No"
        StrColName(2) = "PO_Date"
        StrColName(3) = "Supplier_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "Remarks"
        StrColName(7) = "Total_Amount"
        StrColName(8) = "Discount_Amount"
        StrColName(9) = "VAT_Amount"
        StrColName(10) = "CST_Amount"
        StrColName(11) = "Net_Amount"
        StrColName(12) = "CurrencyId"
        StrColName(13) = "Currency"
        StrColName(14) = "Branch_Id"
        StrColName(15) = "Branch_Name"
        StrColName(16) = "AmountinAED"
        StrColName(17) = "EXCHANGE_RATE"
        StrColName(18) = "Category_Id"
        StrColName(19) = "Category_Description"
        ' The two product detail columns are added at the end, so indexes 0 to 19 line up with
        ' PO_Categoryhelp.
        StrColName(20) = "Product_Details_Id"
        StrColName(21) = "Product_Details_Description"

        StrColCap(0) = "PO Id"
        StrColCap(1) = "PO No"
        StrColCap(2) = "PO Date"
        StrColCap(3) = "Supplier Id"
        StrColCap(4) = "Supplier Name"
        StrColCap(5) = "Supplier Code"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "Total Amount"
        StrColCap(8) = "Discount Amount"
        StrColCap(9) = "VAT Amount"
        StrColCap(10) = "CST Amount"
        StrColCap(11) = "Net Amount"
        StrColCap(12) = "CurrencyId"
        StrColCap(13) = "Currency"
        StrColCap(14) = "Branch_Id"
        StrColCap(15) = "Branch_Name"
        StrColCap(16) = "AmountinAED"
        StrColCap(17) = "EXCHANGE_RATE"
        StrColCap(18) = "Category_Id"
        StrColCap(19) = "Category_Description"
        StrColCap(20) = "Product_Details_Id"
        StrColCap(21) = "Product_Details_Description"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 0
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
        StrColWidth(19) = 200
        ' Both product detail columns have width 0, leaving Category_Description as the only
        ' 200-wide column.
        StrColWidth(20) = 0
        StrColWidth(21) = 0

        ' Adding PD.Product_Details_Id to the Distinct list means a PO with three different
        ' products gives three rows, even when all three share one category.
        HelpQry = " " & _
                   "SELECT Distinct PD.PO_ID,PO_NO,Convert(varchar(10),PO_DATE,103) as PO_DATE,PH.SUPPLIER_ID,Customer_Name,Customer_Code,REMARKS,TOTAL_AMOUNT," & _
       " DISCOUNT_AMOUNT,VAT_AMOUNT,CST_AMOUNT,NET_AMOUNT,PH.CurrencyId,Currency,BRL.Branch_Id,BRL.Branch_Name,AmountinAED,EXCHANGE_RATE,PCM.Category_Id,PCM.Category_Description,PD.Product_Details_Id,PDM.Product_Details_Description" & _
                   " FROM  ELMEVEX_PO_Detail as PD inner join ELMEVEX_PO_HEADER AS PH on PD.PO_Id =  PH.PO_Id,ELMEVEX_CUSTOMER_MST AS SM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_PRODUCT_CATEGORY_MST as PCM ,ELMEVEX_Product_Details_MST as PDM" & _
                   " WHERE PH.SUPPLIER_ID = SM.Customer_Id and PH.CurrencyId=CU.CurrencyId and PH.Company_Id=BRL.Company_Id and PH.Branch_Id=BRL.Branch_Id and PDM.Category_Id = PCM.Category_Id and   PD.Product_Details_Id= PDM.Product_Details_Id "

        ' The same rule applies here: StrCond is placed directly after the last join condition and
        ' must begin with a connective.
        HelpQry += StrCond
        HelpQry += " Order by PO_ID Desc"
        Dim H As New frmHelp
        ' The arguments passed to PopulateControls are identical to those in PO_Categoryhelp, even
        ' though this query returns two more columns.
        If H.PopulateControls(19, " Purchase Order Help", 1, Trim(StrDefText), True) = True Then H.ShowDialog()
        H.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_POHelpcategory.PO_Id = Val(HelpDT.Rows(0)("PO_ID"))
                ELMEVEX_POHelpcategory.PO_No = Val(HelpDT.Rows(0)("PO_NO"))
                ELMEVEX_POHelpcategory.PO_Date = Trim(HelpDT.Rows(0)("PO_DATE"))
                ELMEVEX_POHelpcategory.Supplier_Id = Val(HelpDT.Rows(0)("SUPPLIER_ID"))
                ELMEVEX_POHelpcategory.Supplier_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                ELMEVEX_POHelpcategory.Supplier_Code = Val(HelpDT.Rows(0)("Customer_Code"))
                ELMEVEX_POHelpcategory.Remarks = Trim(HelpDT.Rows(0)("REMARKS"))
                ELMEVEX_POHelpcategory.Total_Amount = Val(HelpDT.Rows(0)("TOTAL_AMOUNT"))
                ELMEVEX_POHelpcategory.Discount_Amount = Val(HelpDT.Rows(0)("DISCOUNT_AMOUNT"))
                ELMEVEX_POHelpcategory.VAT_Amount = Val(HelpDT.Rows(0)("VAT_AMOUNT"))
                ELMEVEX_POHelpcategory.CST_Amount = Val(HelpDT.Rows(0)("CST_AMOUNT"))
                ELMEVEX_POHelpcategory.Net_Amount = Val(HelpDT.Rows(0)("NET_AMOUNT"))
                ELMEVEX_POHelpcategory.CurrencyId = Val(HelpDT.Rows(0)("CurrencyId"))
                ELMEVEX_POHelpcategory.Currency = Trim(HelpDT.Rows(0)("Currency"))
                ELMEVEX_POHelpcategory.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                ELMEVEX_POHelpcategory.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name"))
                ELMEVEX_POHelpcategory.AmountinAED = Val(HelpDT.Rows(0)("AmountinAED"))
                ELMEVEX_POHelpcategory.EXCHANGE_RATE = Val(HelpDT.Rows(0)("EXCHANGE_RATE"))
                ELMEVEX_POHelpcategory.Category_Id = Val(HelpDT.Rows(0)("Category_Id"))
                ELMEVEX_POHelpcategory.Category_Description = Trim(HelpDT.Rows(0)("Category_Description"))
                ' The product fields come from the same first row as the PO fields. When one PO
                ' has several products, the row the user picked decides which product is returned.
                ELMEVEX_POHelpcategory.Product_Details_Id = Val(HelpDT.Rows(0)("Product_Details_Id"))
                ELMEVEX_POHelpcategory.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))
                ELMEVEX_POHelpcategory.Ret = True
            End If
        Catch ex As Exception
            ' As in PO_Categoryhelp, the error is shown and fields copied before the failure
            ' remain in the returned value.
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
