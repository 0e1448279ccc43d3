' Looks up purchase orders and bundles through a shared pick-list dialog and returns the chosen
' row as a typed structure. Each method fills the shared StrColName, StrColCap and StrColWidth
' arrays and the HelpQry text, then creates frmHelp, calls PopulateControls and shows the dialog
' only if that call returns True. After the form is disposed, the method reads the first row of
' the shared HelpDT table into its return value. The arrays and query must be set before the form
' is created, because nothing else in these methods reads them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports DrawingProperties
Imports System.Math

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Returns the purchase order line the user picks, one row per product line of an order, with
    ''' header, supplier, currency, branch and product category fields. If nothing is picked, Ret
    ''' keeps its default value.
    ''' </summary>
    Function ELMEVEX_POHelpProduct(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POType

        '    '-- Type: Master
        '    '-- Parameters: nil
        '    '-- Returns: PO details

        ReDim StrColName(22), StrColCap(22), StrColWidth(22)
        ' These names must match the column aliases in HelpQry and the field names read back from
        ' HelpDT below. ReDim to 22 makes 23 slots, but only indexes 0 to 21 are filled.
        StrColName(0) = "PO_Id" : StrColName(1) = "PO_No" : StrColName(2) = "PO_Date"
        StrColName(3) = "Supplier_Id" : StrColName(4) = "Customer_Name" : StrColName(5) = "Customer_Code"
        StrColName(6) = "Remarks" : StrColName(7) = "Total_Amount" : StrColName(8) = "Discount_Amount" : StrColName(9) = "VAT_Amount"
        StrColName(10) = "CST_Amount" : StrColName(11) = "Net_Amount" : StrColName(12) = "CurrencyId" : StrColName(13) = "Currency"
        StrColName(14) = "Branch_Id" : StrColName(15) = "Branch_Name" : StrColName(16) = "AmountinAED"
        StrColName(17) = "EXCHANGE_RATE"
        StrColName(18) = "Category_Id"
        StrColName(19) = "Category_Description"
        StrColName(20) = "Product_Details_Id"
        StrColName(21) = "Product_Details_Description"

        StrColCap(0) = "PO Id" : StrColCap(1) = "PO No" : StrColCap(2) = "PO Date" : StrColCap(3) = "Supplier Id" : StrColCap(4) = "Supplier Name" : StrColCap(5) = "Supplier Code" : StrColCap(6) = "Remarks" : StrColCap(7) = "Total Amount" : StrColCap(8) = "Discount Amount"
        StrColCap(9) = "VAT Amount" : StrColCap(10) = "CST Amount" : StrColCap(11) = "Net Amount" : StrColCap(12) = "CurrencyId" : StrColCap(13) = "Currency" : StrColCap(14) = "Branch Id" : StrColCap(15) = "Branch Name" : StrColCap(16) = "AmountinAED"
        StrColCap(17) = "EXCHANGE_RATE"
        StrColCap(18) = "Category_Id"
        StrColCap(19) = "Category_Description"
        StrColCap(20) = "Product_Details_Id"
        StrColCap(21) = "Product_Details_Description"

        ' Only Product_Details_Description has a nonzero width. The other columns are still
        ' selected and read back.
        StrColWidth(0) = 0 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 0 : StrColWidth(5) = 0 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 0 : StrColWidth(21) = 200


        ' The header and supplier tables are joined through the comma-style WHERE conditions.
        ' Distinct removes repeated product lines of the same order.
        HelpQry = " SELECT Distinct PD.PO_ID,PO_NO,Convert(varchar(10),PO_DATE,103) as PO_DATE,PH.SUPPLIER_ID,Customer_Name,Customer_Code,REMARKS,TOTAL_AMOUNT, DISCOUNT_AMOUNT,VAT_AMOUNT,CST_AMOUNT,NET_AMOUNT,PH.CurrencyId,Currency,BRL.Branch_Id,BRL.Branch_Name,AmountinAED,EXCHANGE_RATE,PCM.Category_Id,PCM.Category_Description,PD.Product_Details_Id,PDM.Product_Details_Description " & _
                  "FROM  ELMEVEX_PO_Detail as PD inner join ELMEVEX_PO_HEADER AS PH on PD.PO_Id =  PH.PO_Id,ELMEVEX_CUSTOMER_MST AS SM,CurrencyMaster as CU,ELMEVEX_COMPANY_BRANCH as BRL,ELMEVEX_PRODUCT_CATEGORY_MST as PCM ,ELMEVEX_Product_Details_MST as PDM " & _
                  "WHERE PH.SUPPLIER_ID = SM.Customer_Id and PH.CurrencyId=CU.CurrencyId and PH.Company_Id=BRL.Company_Id and PH.Branch_Id=BRL.Branch_Id and PDM.Category_Id = PCM.Category_Id and   PD.Product_Details_Id= PDM.Product_Details_Id "
        ' StrCond is appended straight after the last join condition, so a caller's filter must
        ' begin with " and ". An empty StrCond lists every order line.
        HelpQry = HelpQry + StrCond
        HelpQry = HelpQry + " Order by PO_ID Desc"

        Dim FRH_Help As New frmHelp

        ' The dialog is shown only if PopulateControls returns True. When it returns False, HelpDT
        ' is read as it stands.
        If FRH_Help.PopulateControls(21, " Purchase Order Help", 1, Trim(StrDefText), True) = True Then
            FRH_Help.ShowDialog()
        End If
        ' HelpDT is a class-level field, so its rows can still be read after the form is disposed.
        FRH_Help.Dispose()

        Try
            ' With no rows, the function returns its default structure, so callers should check
            ' Ret before using any field.
            If HelpDT.Rows.Count = 0 Then Exit Function

            With ELMEVEX_POHelpProduct
                .Ret = True
                .PO_Id = Val(HelpDT.Rows(0).Item("PO_ID"))
                ' Val reads leading digits only. "1234" gives 1234, but "PO-12" gives 0, so a
                ' PO_NO or Customer_Code containing letters comes back as 0.
                .PO_No = Val(HelpDT.Rows(0).Item("PO_NO"))
                .PO_Date = Trim(HelpDT.Rows(0).Item("PO_DATE"))
                .Supplier_Id = Val(HelpDT.Rows(0).Item("SUPPLIER_ID"))
                .Supplier_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                .Supplier_Code = Val(HelpDT.Rows(0).Item("Customer_Code"))
                ' Appending "" turns a database null into an empty string before Trim. The other
                ' Trim calls have no such guard, so a null in those columns raises an exception.
                .Remarks = Trim(HelpDT.Rows(0).Item("REMARKS") & "")
                .Total_Amount = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT"))
                .Discount_Amount = Val(HelpDT.Rows(0).Item("DISCOUNT_AMOUNT"))
                .VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_AMOUNT"))
                .CST_Amount = Val(HelpDT.Rows(0).Item("CST_AMOUNT"))
                .Net_Amount = Val(HelpDT.Rows(0).Item("NET_AMOUNT"))

                .CurrencyId = Val(HelpDT.Rows(0).Item("CurrencyId"))
                .Currency = Trim(HelpDT.Rows(0).Item("Currency"))

                .Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                .Branch_Name = Trim(HelpDT.Rows(0).Item("Branch_Name"))
                .AmountinAED = Val(HelpDT.Rows(0).Item("AmountinAED"))
                .EXCHANGE_RATE = Val(HelpDT.Rows(0).Item("EXCHANGE_RATE"))

                .Category_Id = Val(HelpDT.Rows(0).Item("Category_Id"))
                .Category_Description = Trim(HelpDT.Rows(0).Item("Category_Description"))

                .Product_Details_Id = Val(HelpDT.Rows(0).Item("Product_Details_Id"))
                .Product_Details_Description = Trim(HelpDT.Rows(0).Item("Product_Details_Description"))

            End With
        Catch Ex As Exception
            ' Any conversion or lookup failure is reported in a message box and returns Ret False.
            ' Fields already assigned before the failure remain set.
            ELMEVEX_POHelpProduct.Ret = False
            MsgBox(Ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Works the same way as the purchase order lookup, but reads bundle headers from
    ''' Tbl_Bundle_Hdr into ELMEVEX_BundleType.
    ''' </summary>
    Function ELMEVEX_BundleHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_BundleType

        ReDim StrColName(8), StrColCap(8), StrColWidth(8)
        StrColName(0) = "Bundle_Id"
        StrColName(1) = "Bundle_No"
        StrColName(2) = "Bundle_Date"
        StrColName(3) = "BundleName"
        StrColName(4) = "Remarks"
        StrColName(5) = "Total_Amount"
        StrColName(6) = "Net_Amount"
        StrColName(7) = "Branch_Id"
        StrColName(8) = "AmountinAED"

        StrColCap(0) = "Bundle_Id"
        StrColCap(1) = "Bundle_No"
        StrColCap(2) = "Bundle_Date"
        StrColCap(3) = "BundleName"
        StrColCap(4) = "Remarks"
        StrColCap(5) = "Total_Amount"
        StrColCap(6) = "Net_Amount"
        StrColCap(7) = "Branch_Id"
        StrColCap(8) = "AmountinAED"

        ' A width of 0 hides Bundle_Id, Total_Amount, Branch_Id and AmountinAED. The user sees
        ' number, date, name, remarks and net amount.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0

        ' "Where 1=1" lets StrCond be appended as " and ..." without checking whether a WHERE
        ' clause is already present. Style 103 formats the date as dd/mm/yyyy text.
        HelpQry = " Select Bundle_Id,Bundle_No,convert(varchar(100),Bundle_Date,103) as Bundle_Date,BundleName, " & _
                  " Remarks,Total_Amount,Net_Amount,Branch_Id,AmountinAED" & _
                  " from Tbl_Bundle_Hdr H Where 1=1 "

        HelpQry = HelpQry + StrCond
        ' Sorting by Bundle_Id descending puts the highest id first.
        HelpQry = HelpQry + " Order by Bundle_Id Desc"

        Dim FRH_Help As New frmHelp

        If FRH_Help.PopulateControls(1, " Bundle Help", 1, Trim(StrDefText), True) = True Then
            FRH_Help.ShowDialog()
        End If
        FRH_Help.Dispose()
        Try
            ' As in the purchase order lookup, an empty HelpDT leaves Ret at its default, and only
            ' row 0 is used when several rows are present.
            If HelpDT.Rows.Count = 0 Then Exit Function

            With ELMEVEX_BundleHelp
                .Ret = True
                .Bundle_Id = Val(HelpDT.Rows(0).Item("Bundle_Id"))
                .Bundle_No = Val(HelpDT.Rows(0).Item("Bundle_No"))
                .Bundle_Date = Trim(HelpDT.Rows(0).Item("Bundle_Date"))
                .BundleName = Trim(HelpDT.Rows(0).Item("BundleName"))
                .Remarks = Trim(HelpDT.Rows(0).Item("REMARKS") & "")
                .Total_Amount = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT"))
                .Net_Amount = Val(HelpDT.Rows(0).Item("NET_AMOUNT"))
                .Branch_Id = Val(HelpDT.Rows(0).Item("Branch_Id"))
                .AmountinAED = Val(HelpDT.Rows(0).Item("AmountinAED"))
            End With
        Catch Ex As Exception
            ELMEVEX_BundleHelp.Ret = False
            MsgBox(Ex.ToString)
        End Try

    End Function

End Class
End Namespace
