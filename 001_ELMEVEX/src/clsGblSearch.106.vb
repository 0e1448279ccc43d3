' Three lookup functions each open the frmHelp picker over a different source: sales orders with
' their customer, text templates from TblTemplateMst, and dealer commission rows. Each one fills
' StrColName, StrColCap and StrColWidth, then builds HelpQry from a fixed SELECT plus the caller's
' StrCond, and shows the dialog with StrDefText as the starting text. After the form is disposed,
' it copies the first row of HelpDT into its return structure and sets Ret to True. None of these
' arrays or HelpQry are locals, so each call overwrites whatever the previous lookup left in them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns the chosen sales order with its customer and amounts. When HelpDT has no rows, Ret
    ''' and every other field keep their default values, so callers must test Ret before using the
    ''' rest.
    ''' </summary>
    Function ELMEVEX_Order_NoHelp_New(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_OrderType

        ' Sixteen slots, indexes 0 to 15, one per column of HelpQry in the same order. The name,
        ' caption and width at one index describe the same column.
        StrColName = New Object(15) {}
        StrColCap = New Object(15) {}
        StrColWidth = New Object(15) {}
        StrColName(0) = "prefix_order_no"
        StrColName(1) = "Cust_PO_Ref_dt"
        StrColName(2) = "Order_Date"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Customer_Name"
        StrColName(5) = "Customer_Code"
        StrColName(6) = "Remarks"
        StrColName(7) = "Total_Amount"
        StrColName(8) = "Discount_Amount"
        StrColName(9) = "VAT_Amount"
        StrColName(10) = "CST_Amount"
        StrColName(11) = "Net_Amount"
        StrColName(12) = "Dealivery_At"
        StrColName(13) = "Delivery_Date"
        StrColName(14) = "Order_Id"
        StrColName(15) = "Cust_PO_Ref"

        StrColCap(0) = "SO No"
        StrColCap(1) = "PO Date"
        StrColCap(2) = "Order Date"
        StrColCap(3) = "Customer Id"
        StrColCap(4) = "Customer Name"
        StrColCap(5) = "Customer Code"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "Total Amount"
        StrColCap(8) = "Discount Amount"
        StrColCap(9) = "VAT Amount"
        StrColCap(10) = "CST Amount"
        StrColCap(11) = "Net Amount"
        StrColCap(12) = "Dealivery At"
        StrColCap(13) = "Delivery_Date"
        StrColCap(14) = "Order Id"
        StrColCap(15) = "Cust_PO_Ref"

        ' Customer_Id, Customer_Code, Remarks, Dealivery_At and Order_Id get width 0, but they
        ' stay in the query because the code below reads them from the selected row.
        StrColWidth(0) = 100
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80
        StrColWidth(14) = 0
        StrColWidth(15) = 80

        ' Style 103 turns each date into dd/mm/yyyy text, so Order_Date, Delivery_Date and
        ' Cust_PO_Ref_dt come back as strings, not dates. The CL and UM joins add no selected
        ' columns, so their aliases are usable only by conditions passed in StrCond.
        HelpQry = " SELECT prefix_order_no," &
                                "Convert(varchar(10),Cust_PO_Ref_dt,103) as Cust_PO_Ref_dt," &
                                "Convert(varchar(10),Order_DATE,103) as Order_Date," &
                                "PH.Customer_Id,Customer_Name, Customer_Code," &
                                "REMARKS," &
                                "TOTAL_AMOUNT, DISCOUNT_AMOUNT," &
                                "VAT_AMOUNT,CST_AMOUNT,NET_AMOUNT," &
                                "Dealivery_At," &
                                "Convert(varchar(10),Delivery_Date,103) as Delivery_Date," &
                                "Order_ID," &
                                "Cust_PO_Ref" &
                                " FROM ELMEVEX_SalesOrder_HDR AS PH left outer join tbl_CustomerLog_dtl as CL on CL.Customer_Id = PH.Customer_Id" &
                                " left outer join ELMEVEX_USER_MST as UM on CL.userID = UM.User_Id" &
                                ",ELMEVEX_Customer_MST AS SM WHERE PH.Customer_Id = SM.Customer_Id"


        ' StrCond is placed right after the Customer_Id join test, so it needs a leading space and
        ' AND. An empty StrCond lists every order. StrCond is concatenated as raw SQL text.
        HelpQry = HelpQry & StrCond
        ' Highest Order_ID first.
        HelpQry = HelpQry & " Order by Order_ID Desc"

        Dim objHelp As New frmHelp
        ' If PopulateControls returns False, no dialog appears, yet HelpDT is still read below.
        ' Dispose is needed because a form shown with ShowDialog is not disposed when it closes.
        If objHelp.PopulateControls(0, " Order Help", 1, Trim(StrDefText), True) Then objHelp.ShowDialog()
        objHelp.Dispose()


        Try
            ' An empty HelpDT counts as no selection. If HelpDT is Nothing, reading Rows throws
            ' here, and the Catch sets Ret to False.
            If HelpDT.Rows.Count = 0 Then
            Else
                ' Ret is set before the fields. If a later conversion throws, the message box
                ' appears and the Catch sets Ret back to False.
                ELMEVEX_Order_NoHelp_New.Ret = True
                ' Only row 0 is read. Columns are looked up by the names and aliases used in
                ' HelpQry, so renaming an alias there breaks these lines.
                ELMEVEX_Order_NoHelp_New.Order_Id = Val(HelpDT.Rows(0).Item("Order_Id"))
                ' prefix_order_no, Order_Date, Customer_Name and Customer_Code are trimmed without
                ' ToString, so a NULL in any of them fails the string conversion and lands in the
                ' Catch. The fields read with ToString turn NULL into an empty string instead.
                ELMEVEX_Order_NoHelp_New.Order_No = Trim(HelpDT.Rows(0).Item("prefix_order_no"))
                ELMEVEX_Order_NoHelp_New.Order_Date = Trim(HelpDT.Rows(0).Item("Order_Date"))
                ELMEVEX_Order_NoHelp_New.Customer_Id = Val(HelpDT.Rows(0).Item("Customer_Id"))
                ELMEVEX_Order_NoHelp_New.Customer_Name = Trim(HelpDT.Rows(0).Item("Customer_Name"))
                ELMEVEX_Order_NoHelp_New.Customer_Code = Trim(HelpDT.Rows(0).Item("Customer_Code"))
                ELMEVEX_Order_NoHelp_New.Remarks = Trim(HelpDT.Rows(0).Item("REMARKS").ToString)
                ELMEVEX_Order_NoHelp_New.Total_Amount = Val(HelpDT.Rows(0).Item("TOTAL_AMOUNT"))
                ELMEVEX_Order_NoHelp_New.Discount_Amount = Val(HelpDT.Rows(0).Item("DISCOUNT_AMOUNT"))
                ELMEVEX_Order_NoHelp_New.VAT_Amount = Val(HelpDT.Rows(0).Item("VAT_AMOUNT"))
                ELMEVEX_Order_NoHelp_New.CST_Amount = Val(HelpDT.Rows(0).Item("CST_AMOUNT"))
                ELMEVEX_Order_NoHelp_New.Net_Amount = Val(HelpDT.Rows(0).Item("NET_AMOUNT"))
                ' The column is spelled Dealivery_At in the table and in the query, while the
                ' structure field is Delivery_At.
                ELMEVEX_Order_NoHelp_New.Delivery_At = Trim(HelpDT.Rows(0).Item("Dealivery_At").ToString)
                ELMEVEX_Order_NoHelp_New.Delivery_Date = Trim(HelpDT.Rows(0).Item("Delivery_Date").ToString)
                ELMEVEX_Order_NoHelp_New.Cust_PO_Ref = Trim(HelpDT.Rows(0).Item("Cust_PO_Ref").ToString)
                ELMEVEX_Order_NoHelp_New.Cust_PO_Ref_dt = Trim(HelpDT.Rows(0).Item("Cust_PO_Ref_dt").ToString)
            End If
        Catch ex As Exception
            ' Fields copied before the failing line keep their values even though Ret is now
            ' False.
            ELMEVEX_Order_NoHelp_New.Ret = False
            MsgBox(ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Returns the chosen template. As with the order lookup, an empty HelpDT leaves Ret at its
    ''' default.
    ''' </summary>
    Function ELMEVEX_TemplateHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_TemplateType
        StrColName = New Object(5) {}
        StrColCap = New Object(5) {}
        StrColWidth = New Object(5) {}
        StrColName(0) = "TemplateId"
        StrColName(1) = "CompanyId"
        StrColName(2) = "TemplateName"
        StrColName(3) = "Content"
        StrColName(4) = "ZeroSales"

        StrColCap(0) = "TemplateId"
        StrColCap(1) = "CompanyId"
        StrColCap(2) = "TemplateName"
        StrColCap(3) = "Content"
        StrColCap(4) = "ZeroSales"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 450
        StrColWidth(3) = 0
        StrColWidth(5) = 0

        ' The where 1=1 lets every StrCond start with AND, whether or not other filters exist.
        HelpQry = " select TemplateId,CompanyId,TemplateName,Content,ZeroSales " &
                  " from TblTemplateMst where 1=1 "

        HelpQry = HelpQry + StrCond
        ' Sorted by TemplateName in descending order.
        HelpQry = HelpQry + " Order by TemplateName desc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(2, "Template Help", 1, Trim(StrDefText), True) Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count = 0 Then
            Else
                ELMEVEX_TemplateHelp.Ret = True
                ' Columns are read by position, so the order TemplateId, CompanyId, TemplateName,
                ' Content, ZeroSales in the SELECT must not change.
                ELMEVEX_TemplateHelp.TemplateId = Val(HelpDT.Rows(0)(0))
                ELMEVEX_TemplateHelp.CompanyId = Val(HelpDT.Rows(0)(1))
                ELMEVEX_TemplateHelp.TemplateName = Trim(HelpDT.Rows(0)(2))
                ' Content is trimmed without ToString, so a NULL Content sends control to the
                ' Catch.
                ELMEVEX_TemplateHelp.Content = Trim(HelpDT.Rows(0)(3))
                ' ZeroSales is assigned as returned, with no Val or Trim, so its conversion
                ' depends on the structure field's type.
                ELMEVEX_TemplateHelp.ZeroSales = HelpDT.Rows(0)(4)
            End If
        Catch ex As Exception
            ELMEVEX_TemplateHelp.Ret = False
            MsgBox(ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Returns the first selected dealer commission row, joined to its customer record, in an
    ''' ELMEVEX_SalesManComm structure, or Ret at its default when nothing is chosen.
    ''' </summary>
    Function ELMEVEX_DealerHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_SalesManComm

        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}

        StrColName(0) = "Customer_Id"
        StrColName(1) = "Customer_Name"
        StrColName(2) = "Type"

        StrColName(3) = "COMMISSION_ID"
        StrColName(4) = "SALES_MAN_ID "
        StrColName(5) = "[YEAR] "
        StrColName(6) = "COMMISSION_BY "
        StrColName(7) = "COMMISSION_PERCENTAGE "
        StrColName(8) = "COMMISSION_AMOUNT "
        StrColName(9) = "QUARTERLY_TARGET_ONE "
        StrColName(10) = "QUARTERLY_TARGET_TWO "
        StrColName(11) = "QUARTERLY_TARGET_THREE "
        StrColName(12) = "QUARTERLY_TARGET_FOUR "
        StrColName(13) = "HALF_TARGET_ONE "
        StrColName(14) = "HALF_TARGET_TWO "
        StrColName(15) = "YEARLY_TARGET "


        StrColCap(0) = "Customer_Id"
        StrColCap(1) = "Customer_Name"
        StrColCap(2) = "Type"
        StrColCap(3) = "COMMISSION_ID"
        StrColCap(4) = "SALES_MAN_ID "
        StrColCap(5) = "[YEAR] "
        StrColCap(6) = "COMMISSION_BY "
        StrColCap(7) = "COMMISSION_PERCENTAGE "
        StrColCap(8) = "COMMISSION_AMOUNT "
        StrColCap(9) = "QUARTERLY_TARGET_ONE "
        StrColCap(10) = "QUARTERLY_TARGET_TWO "
        StrColCap(11) = "QUARTERLY_TARGET_THREE "
        StrColCap(12) = "QUARTERLY_TARGET_FOUR "
        StrColCap(13) = "HALF_TARGET_ONE "
        StrColCap(14) = "HALF_TARGET_TWO "
        StrColCap(15) = "YEARLY_TARGET "


        ' Only Customer_Name, SALES_MAN_ID and YEAR get a nonzero width. The zero-width columns
        ' are still all copied into the result below.
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0

        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 150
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


        ' Only customers of Type 'Dealer' whose Customer_Id matches a commission's SALES_MAN_ID
        ' are listed. The brackets quote YEAR as an identifier.
        HelpQry = "select distinct CM.Customer_Id,CM.Customer_Name,CM.Type,SMC.COMMISSION_ID,SMC.SALES_MAN_ID,SMC.[YEAR],SMC.COMMISSION_BY,SMC.COMMISSION_PERCENTAGE,SMC.COMMISSION_AMOUNT,SMC.QUARTERLY_TARGET_ONE,SMC.QUARTERLY_TARGET_TWO,SMC.QUARTERLY_TARGET_THREE,SMC.QUARTERLY_TARGET_FOUR,SMC.HALF_TARGET_ONE,SMC.HALF_TARGET_TWO,SMC.YEARLY_TARGET from ELMEVEX_CUSTOMER_MST as CM,ELMEVEX_Dealer_COMMISSION as SMC" &
                  "  where  SMC.SALES_MAN_ID=CM.Customer_Id and CM.Type='Dealer'"

        ' StrCond follows the Dealer filter, so it must also begin with " AND ".
        HelpQry = HelpQry + StrCond
        ' Highest SALES_MAN_ID first. Because of DISTINCT, two rows can share a dealer only if
        ' some other selected column differs, such as YEAR or COMMISSION_ID.
        HelpQry = HelpQry + " Order by SMC.SALES_MAN_ID Desc"

        Dim objHelp As New frmHelp
        ' As in the other lookups, the dialog is skipped when PopulateControls returns False, and
        ' HelpDT is read regardless.
        If objHelp.PopulateControls(1, "Dealer Commission Help", 1, Trim(StrDefText), True) Then objHelp.ShowDialog()
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count = 0 Then
            Else
                ELMEVEX_DealerHelp.Ret = True
                ' Columns are read by position 0 to 15 in SELECT order. The join makes
                ' SALES_MAN_ID equal Customer_Id, so positions 0 and 4 give the same number: a
                ' dealer with Customer_Id 42 yields 42 in both fields.
                ELMEVEX_DealerHelp.Customer_Id = Val(HelpDT.Rows(0)(0))
                ELMEVEX_DealerHelp.Customer_Name = Trim(HelpDT.Rows(0)(1))
                ELMEVEX_DealerHelp.Type = Trim(HelpDT.Rows(0)(2))

                ELMEVEX_DealerHelp.COMMISSION_ID = Val(HelpDT.Rows(0)(3))
                ELMEVEX_DealerHelp.SALES_MAN_ID = Val(HelpDT.Rows(0)(4))
                ' YEAR is kept as trimmed text rather than a number. YEAR and COMMISSION_BY are
                ' trimmed without ToString, so a NULL in either goes to the Catch.
                ELMEVEX_DealerHelp.YEAR = Trim(HelpDT.Rows(0)(5))
                ELMEVEX_DealerHelp.COMMISSION_BY = Trim(HelpDT.Rows(0)(6))
                ELMEVEX_DealerHelp.COMMISSION_PERCENTAGE = Val(HelpDT.Rows(0)(7))
                ELMEVEX_DealerHelp.COMMISSION_AMOUNT = Val(HelpDT.Rows(0)(8))
                ' The targets go through ToString first, so a NULL target becomes an empty string
                ' and Val of it gives 0 instead of an error.
                ELMEVEX_DealerHelp.QUARTERLY_TARGET_ONE = Val(HelpDT.Rows(0)(9).ToString)
                ELMEVEX_DealerHelp.QUARTERLY_TARGET_TWO = Val(HelpDT.Rows(0)(10).ToString)
                ELMEVEX_DealerHelp.QUARTERLY_TARGET_THREE = Val(HelpDT.Rows(0)(11).ToString)
                ELMEVEX_DealerHelp.QUARTERLY_TARGET_FOUR = Val(HelpDT.Rows(0)(12).ToString)
                ELMEVEX_DealerHelp.HALF_TARGET_ONE = Val(HelpDT.Rows(0)(13).ToString)
                ELMEVEX_DealerHelp.HALF_TARGET_TWO = Val(HelpDT.Rows(0)(14).ToString)
                ELMEVEX_DealerHelp.YEARLY_TARGET = Val(HelpDT.Rows(0)(15).ToString)

            End If
        Catch ex As Exception
            ' As in the order lookup, fields copied before the failing line keep their values
            ' while Ret ends False.
            ELMEVEX_DealerHelp.Ret = False
            MsgBox(ex.ToString())
        End Try
    End Function

End Class
End Namespace
