' Each function fills the class-level column arrays StrColName, StrColCap and StrColWidth and the
' query text HelpQry, opens a help form, and then copies rows from the class-level HelpDT table
' into a typed result. All three helpers follow the same order: set up the columns, build the
' query, show the form, dispose it, then read HelpDT. The purchase bill helper returns every row
' of HelpDT as parallel arrays. The delivery challan and web portal helpers read only the first
' row.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility

Namespace ELMEVEX
Partial Public Class clsGblSearch

  'Searches the purchase bills (multiple selection), with optional search condition
        Public Function ELMEVEX_PurchaseBillMultipleHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_PurchaseBillMultipleType
            ' Index 9 is allocated in all three arrays but never assigned, so only nine columns (0
            ' to 8) are set.
            StrColName = New Object(9) {}
            StrColCap = New Object(9) {}
            StrColWidth = New Object(9) {}
            StrColName(0) = "PurInvNo"
            StrColName(1) = "PurInvDate"
            StrColName(2) = "PurNo"
            StrColName(3) = "PurId"
            StrColName(4) = "PurDate"
            StrColName(5) = "Supplier_Id"
            StrColName(6) = "Customer_Name"
            StrColName(7) = "NetAmt"
            StrColName(8) = "Update_Paid_Amt"
            StrColCap(0) = "Purchase Invoice No"
            StrColCap(1) = "Purchase Invoice Date"
            StrColCap(2) = "Purchase No"
            StrColCap(3) = "PurId"
            StrColCap(4) = "Purchase Date"
            StrColCap(5) = "Supplier_Id"
            StrColCap(6) = "Customer_Name"
            StrColCap(7) = "NetAmt"
            StrColCap(8) = "Update_Paid_Amt"
            ' The same index links a field name, caption and width. PurId and Supplier_Id get a
            ' width of 0 but are still selected, so they can be copied into the result.
            StrColWidth(0) = 100
            StrColWidth(1) = 80
            StrColWidth(2) = 80
            StrColWidth(3) = 0
            StrColWidth(4) = 80
            StrColWidth(5) = 0
            StrColWidth(6) = 100
            StrColWidth(7) = 80
            StrColWidth(8) = 80

            '17-May-2005
            HelpQry = " select PurInvNo,Convert(varchar(10),PurInvDate,103) as PurInvDate,PurNo,PurId,Convert(varchar(10),PurDate,103) as PurDate, H.Supplier_Id, Customer_Name, NetAmt, Update_Paid_Amt From Elmevex_PurchaseBill_Hdr as H,ELMEVEX_Customer_Mst as CM where H.Supplier_Id=CM.Customer_Id  "

            ' The base query already ends in a WHERE join condition, so a non-empty StrCond must
            ' start with a connector such as " and ...". With the default empty StrCond, all bills
            ' joined to a customer are listed.
            HelpQry = HelpQry & StrCond

            ' Orderby_Decending picks the sort direction on PurId. The default True appends "
            ' Order by PurId Desc".
            If Orderby_Decending = True Then
                HelpQry = HelpQry & " Order by PurId Desc"
            Else
                HelpQry = HelpQry & " Order by PurId Asc"
            End If

            Dim VarHelpF1 As frmHelpmulti

            VarHelpF1 = New frmHelpmulti

            ' The dialog is shown only when PopulateControls returns True. The form is disposed
            ' either way, and HelpDT is still read afterwards.
            If VarHelpF1.PopulateControls(0, " Purchase Bill Help", 1, Trim(StrDeftext)) Then
                VarHelpF1.ShowDialog()
            End If
            VarHelpF1.Dispose()

            ' If HelpDT holds no rows, Ret is never set and the arrays stay unallocated.
            Try
                If HelpDT.Rows.Count <> 0 Then
                    ' Each array is sized to the row count, so three rows give indices 0 to 2.
                    ' Element i of every array comes from the same row of HelpDT.
                    ReDim ELMEVEX_PurchaseBillMultipleHelp.PurInvNo(HelpDT.Rows.Count - 1)
                    ReDim ELMEVEX_PurchaseBillMultipleHelp.PurInvDate(HelpDT.Rows.Count - 1)
                    ReDim ELMEVEX_PurchaseBillMultipleHelp.PurNo(HelpDT.Rows.Count - 1)
                    ReDim ELMEVEX_PurchaseBillMultipleHelp.PurId(HelpDT.Rows.Count - 1)
                    ReDim ELMEVEX_PurchaseBillMultipleHelp.PurDate(HelpDT.Rows.Count - 1)

                    ReDim ELMEVEX_PurchaseBillMultipleHelp.Supplier_Id(HelpDT.Rows.Count - 1)
                    ReDim ELMEVEX_PurchaseBillMultipleHelp.Customer_Name(HelpDT.Rows.Count - 1)

                    ReDim ELMEVEX_PurchaseBillMultipleHelp.NetAmt(HelpDT.Rows.Count - 1)
                    ReDim ELMEVEX_PurchaseBillMultipleHelp.Update_Paid_Amt(HelpDT.Rows.Count - 1)
                    ' Values are copied as they come from HelpDT, with no Trim or Val. Both date
                    ' columns arrive as dd/mm/yyyy text because the query converts them with style
                    ' 103.
                    For RowCnt As Integer = 0 To HelpDT.Rows.Count - 1
                        ELMEVEX_PurchaseBillMultipleHelp.PurInvNo(RowCnt) = HelpDT.Rows.Item(RowCnt)("PurInvNo")
                        ELMEVEX_PurchaseBillMultipleHelp.PurInvDate(RowCnt) = HelpDT.Rows.Item(RowCnt)("PurInvDate")
                        ELMEVEX_PurchaseBillMultipleHelp.PurNo(RowCnt) = HelpDT.Rows.Item(RowCnt)("PurNo")
                        ELMEVEX_PurchaseBillMultipleHelp.PurId(RowCnt) = HelpDT.Rows.Item(RowCnt)("PurId")
                        ELMEVEX_PurchaseBillMultipleHelp.PurDate(RowCnt) = HelpDT.Rows.Item(RowCnt)("PurDate")

                        ELMEVEX_PurchaseBillMultipleHelp.Supplier_Id(RowCnt) = HelpDT.Rows.Item(RowCnt)("Supplier_Id")
                        ELMEVEX_PurchaseBillMultipleHelp.Customer_Name(RowCnt) = HelpDT.Rows.Item(RowCnt)("Customer_Name")
                        ELMEVEX_PurchaseBillMultipleHelp.NetAmt(RowCnt) = HelpDT.Rows.Item(RowCnt)("NetAmt")
                        ELMEVEX_PurchaseBillMultipleHelp.Update_Paid_Amt(RowCnt) = HelpDT.Rows.Item(RowCnt)("Update_Paid_Amt")
                    Next
                    ' Ret is set only after every row has been copied without error.
                    ELMEVEX_PurchaseBillMultipleHelp.Ret = True
                End If
            Catch Ex As Exception
                ' Any exception during the copy is shown in full in a message box. The function
                ' then returns whatever was filled so far, with Ret not set by this code.
                MsgBox(Ex.ToString)
            End Try
        End Function

        '' For Delivery Chellan Selection in Invoice
        Public Function ELMEVEX_SalesBillDeliveryChellanHelp(Optional ByVal StrDefText As String = "", _
        Optional ByVal StrCond As String = "") As ELMEVEX_SalesBillDeliveryChellanType
            Dim VarHelpF1 As frmHelp

            ' Fourteen columns (0 to 13) are used, and all fourteen indices are assigned.
            StrColName = New Object(13) {}
            StrColCap = New Object(13) {}
            StrColWidth = New Object(13) {}


            StrColName(0) = "Delivery_Chellan_Detail_Id"
            StrColName(1) = "Delivery_Chellan_No"
            StrColName(2) = "Prefix"
            StrColName(3) = "DCDate"
            StrColName(4) = "Category_Id"
            StrColName(5) = "Category_Description"
            StrColName(6) = "Product_Details_Id"
            StrColName(7) = "Product_Details_Description"
            StrColName(8) = "UOM_Id"
            StrColName(9) = "UOM_Description"
            StrColName(10) = "Purchase_Rate"
            StrColName(11) = "Quantity"
            StrColName(12) = "Rate"
            StrColName(13) = "Tax_Percentage"


            StrColCap(0) = "DC Detail Id"
            StrColCap(1) = "No"
            StrColCap(2) = "DC No"
            StrColCap(3) = "DC Date"
            StrColCap(4) = "Category Id"
            StrColCap(5) = "Category"
            StrColCap(6) = "Product Id"
            StrColCap(7) = "Product Description"
            StrColCap(8) = "UOM Id"
            StrColCap(9) = "UOM Description"
            StrColCap(10) = "Purchase Rate"
            StrColCap(11) = "Quantity"
            StrColCap(12) = "Rate"
            StrColCap(13) = "VAT %"

            ' Id columns (detail, challan number, category, product, UOM) get width 0. They are
            ' still read back below to fill the result.
            StrColWidth(0) = 0
            StrColWidth(1) = 0
            StrColWidth(2) = 50
            StrColWidth(3) = 80
            StrColWidth(4) = 0
            StrColWidth(5) = 200
            StrColWidth(6) = 0
            StrColWidth(7) = 200
            StrColWidth(8) = 0
            StrColWidth(9) = 150
            StrColWidth(10) = 50
            StrColWidth(11) = 50
            StrColWidth(12) = 50
            StrColWidth(13) = 50

            ' Only challan rows whose Invoice_Raised flag is 'N' are listed. StrCond is appended
            ' after this filter, so it must begin with a connector such as " and ".
            HelpQry = " select Delivery_Chellan_Detail_Id,Delivery_Chellan_No,Prefix,DCDate,Category_Id,Category_Description,Product_Details_Id,  Product_Details_Description,UOM_Id,UOM_Description,Purchase_Rate,Quantity,Rate,Tax_Percentage from View_DC_Hdr_Dtl where Invoice_Raised = 'N' "

            HelpQry = HelpQry & StrCond

            ' The sort is fixed on Delivery_Chellan_No, with no direction parameter as in the
            ' other two helpers.
            HelpQry = HelpQry & " order by Delivery_Chellan_No "

            VarHelpF1 = New frmHelp
            ' The extra True argument differs from the purchase bill helper, which passes none to
            ' frmHelpmulti.
            If VarHelpF1.PopulateControls(2, " Delivery Chellan Help", 2, Trim(StrDefText), True) Then
                VarHelpF1.ShowDialog()
            End If
            VarHelpF1.Dispose()

            Try

                ' Only row 0 of HelpDT is used, even if the table holds more rows.
                If HelpDT.Rows.Count <> 0 Then
                    ELMEVEX_SalesBillDeliveryChellanHelp.Ret = True

                    ' Val turns numeric columns into numbers, and non-numeric text gives 0. For
                    ' example, Val("12") is 12 and Val("") is 0.
                    ELMEVEX_SalesBillDeliveryChellanHelp.Delivery_Chellan_Detail_Id = Val(HelpDT.Rows(0)("Delivery_Chellan_Detail_Id"))
                    ELMEVEX_SalesBillDeliveryChellanHelp.Delivery_Chellan_No = Trim(HelpDT.Rows(0)("Delivery_Chellan_No"))
                    ELMEVEX_SalesBillDeliveryChellanHelp.DCDate = Trim(HelpDT.Rows(0)("DCDate"))

                    ELMEVEX_SalesBillDeliveryChellanHelp.Category_ID = Val(HelpDT.Rows(0)("Category_Id"))
                    ELMEVEX_SalesBillDeliveryChellanHelp.Category_Description = Trim(HelpDT.Rows(0)("Category_Description"))

                    ELMEVEX_SalesBillDeliveryChellanHelp.Product_Id = Val(HelpDT.Rows(0)("Product_Details_Id"))
                    ELMEVEX_SalesBillDeliveryChellanHelp.Product_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))

                    ' UOM_Id is trimmed as text, while the other Id columns go through Val.
                    ELMEVEX_SalesBillDeliveryChellanHelp.UOM_Id = Trim(HelpDT.Rows(0)("UOM_Id"))
                    ELMEVEX_SalesBillDeliveryChellanHelp.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description"))

                    ELMEVEX_SalesBillDeliveryChellanHelp.Purchase_Rate = Val(HelpDT.Rows(0)("Purchase_Rate"))
                    ELMEVEX_SalesBillDeliveryChellanHelp.Quantity = Val(HelpDT.Rows(0)("Quantity"))
                    ELMEVEX_SalesBillDeliveryChellanHelp.Rate = Val(HelpDT.Rows(0)("Rate"))

                    ELMEVEX_SalesBillDeliveryChellanHelp.VAT_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage"))

                    ' Prefix is the column shown under the caption "DC No", while
                    ' Delivery_Chellan_No is captioned "No" and given width 0.
                    ELMEVEX_SalesBillDeliveryChellanHelp.Prefix = Trim(HelpDT.Rows(0)("Prefix"))
                End If
            Catch Ex As Exception
                MsgBox(Ex.ToString)
            End Try

        End Function

        '' For Sales Bill WEB PORTAL
        Public Function ELMEVEX_SalesBillWebportalHelp(Optional ByVal StrDefText As String = "", _
        Optional ByVal StrCond As String = "", Optional ByVal Orderby_Decending As Boolean = True) As ELMEVEX_SalesBillWebportalType
            Dim VarHelpF1 As frmHelp

            ' Seven columns (0 to 6) are used; index 7 is allocated but left unset.
            StrColName = New Object(7) {}
            StrColCap = New Object(7) {}
            StrColWidth = New Object(7) {}

            StrColName(0) = "Sales_Bill_Id"
            StrColName(1) = "Sales_Bill_No"
            StrColName(2) = "Sales_Bill_Date"
            StrColName(3) = "Customer_Id"
            StrColName(4) = "Customer_Name"
            StrColName(5) = "Total_Amount"
            StrColName(6) = "Net_Amount"

            StrColCap(0) = "Sales_Bill_Id"
            StrColCap(1) = "Bill No"
            StrColCap(2) = "Bill Date"
            StrColCap(3) = "Customer Id"
            StrColCap(4) = "Customer Name"
            StrColCap(5) = "Total Amount"
            StrColCap(6) = "Net Amount"

            ' Sales_Bill_Id and Customer_Id get width 0 but are still read back into the result.
            StrColWidth(0) = 0
            StrColWidth(1) = 80
            StrColWidth(2) = 80
            StrColWidth(3) = 0
            StrColWidth(4) = 150
            StrColWidth(5) = 100
            StrColWidth(6) = 100

            ' The inner join lists only uploads with a matching sales bill header. The left outer
            ' join keeps an upload even when no customer master row matches, leaving Customer_Name
            ' NULL. "where 1=1" lets StrCond always begin with " and ".
            HelpQry = " SELECT TPU.Sales_Bill_Id,Sales_Bill_No,convert(varchar(15),Sales_Bill_Date,103) as Sales_Bill_Date,TPU.Customer_Id,Customer_Name,Total_Amount,Net_Amount  FROM ELMEVEX_SALES_PORTAL_UPLOAD as TPU   INNER JOIN ELMEVEX_SALES_BILL_HEADER AS SBH ON TPU.SALES_BILL_ID=SBH.SALES_BILL_ID    LEFT OUTER JOIN ELMEVEX_CUSTOMER_MST AS CM ON CM.Customer_Id=TPU.Customer_Id where 1=1   "

            HelpQry = HelpQry & StrCond

            ' As in the purchase bill helper, True (the default) sorts newest ids first.
            If Orderby_Decending = True Then
                HelpQry = HelpQry & "  ORDER BY SALES_BILL_ID DESC "
            Else
                HelpQry = HelpQry & "  ORDER BY SALES_BILL_ID ASC "
            End If

            VarHelpF1 = New frmHelp
            ' The dialog opens only when PopulateControls returns True, and the form is disposed
            ' right after.
            If VarHelpF1.PopulateControls(1, " Sales Bill Help", 1, Trim(StrDefText), True) Then
                VarHelpF1.ShowDialog()
            End If
            VarHelpF1.Dispose()

            Try

                ' Ret is set before any field is copied. If a later conversion throws, the caller
                ' still sees Ret as True with the remaining fields unfilled.
                If HelpDT.Rows.Count <> 0 Then
                    ELMEVEX_SalesBillWebportalHelp.Ret = True

                    ELMEVEX_SalesBillWebportalHelp.Sales_Bill_Id = Val(HelpDT.Rows(0)("Sales_Bill_Id"))
                    ELMEVEX_SalesBillWebportalHelp.Sales_Bill_No = Trim(HelpDT.Rows(0)("Sales_Bill_No"))
                    ELMEVEX_SalesBillWebportalHelp.Sales_Bill_Date = Trim(HelpDT.Rows(0)("Sales_Bill_Date"))
                    ELMEVEX_SalesBillWebportalHelp.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                    ELMEVEX_SalesBillWebportalHelp.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                    ELMEVEX_SalesBillWebportalHelp.Total_Amount = Val(HelpDT.Rows(0)("Total_Amount"))
                    ' Net_Amount is taken as trimmed text, while Total_Amount goes through Val.
                    ELMEVEX_SalesBillWebportalHelp.Net_Amount = Trim(HelpDT.Rows(0)("Net_Amount"))

                End If
            Catch Ex As Exception
                ' Exceptions are reported in a message box and not rethrown, so the caller gets
                ' back a partly filled result.
                MsgBox(Ex.ToString)
            End Try

        End Function

End Class
End Namespace
