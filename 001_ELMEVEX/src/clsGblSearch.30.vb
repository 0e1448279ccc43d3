' Provides lookup helpers that each fill the shared column name, caption and width arrays and the
' HelpQry text, open a frmHelp dialog, and then copy the first row of the shared HelpDT table into
' a returned record. The order matters: the shared values are set before the dialog is built, and
' HelpDT is read only after the dialog is closed and disposed. Callers narrow each query through
' StrCond, which is pasted between the fixed filter and the ORDER BY. The returned record's Ret
' flag is set True once HelpDT has a row.
Option Strict Off
Option Explicit On
Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Forms Help"


    ''' <summary>
    ''' Fills the shared lookup settings, shows the help dialog and copies the first row of HelpDT
    ''' into a ELMEVEX_BranchTransfer. Ret stays False when HelpDT has no rows.
    ''' </summary>
    Public Function ELMEVEX_BranchTransferHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_BranchTransfer
        ' Each array gets 11 slots (indexes 0 to 10). Only 0 to 9 are filled here, so slot 10
        ' stays Nothing. The three arrays are parallel: index i of name, caption and width
        ' describes the same column.
        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}
        StrColName(0) = "Return_Id"
        StrColName(1) = "Mtr_No"
        StrColName(2) = "Mtr_Date"
        StrColName(3) = "ToBranch_Id"
        StrColName(4) = "Branch_Id"
        StrColName(5) = "Branch_Name"
        StrColName(6) = "Remarks"
        StrColName(7) = "WareHouse_Name"
        StrColName(8) = "WareHouse_Id"
        StrColName(9) = "ToWareHouse_Name"
        StrColCap(0) = "Return_Id"
        StrColCap(1) = "IT_No"
        StrColCap(2) = "IT_Date"
        StrColCap(3) = "ToBranch_Id"
        StrColCap(4) = "Branch_Id"
        StrColCap(5) = "To_Branch_Name"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "WareHouse"
        StrColCap(8) = "WareHouse_Id"
        StrColCap(9) = "ToWareHouse_Name"
        ' Zero-width columns are still selected and copied into the result below, so ids such as
        ' Return_Id, ToBranch_Id, Branch_Id and WareHouse_Id reach the caller even with width 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 90
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 150
        StrColWidth(8) = 0
        StrColWidth(9) = 150
        ' Style 103 turns Mtr_Date into 10-character day/month/year text, so the field is read
        ' with Trim, not as a date. The warehouse table is joined twice: CM by the source
        ' WareHouse_Id and CMM by ToBranch_Id, which gives WareHouse_Name and ToWareHouse_Name.
        ' All joins are left outer, so a header row with no match still appears, with NULLs in the
        ' joined columns. The trailing where 1 = 1 lets StrCond start with and.
        HelpQry = "select  Return_Id,Mtr_No,convert(varchar(10),Mtr_Date,103) as Mtr_Date,ToBranch_Id,BRH.Branch_Id,Branch_Name,Remarks,CM.WareHouse_Name,BRH.WareHouse_Id,CMM.WareHouse_Name as ToWareHouse_Name" & " from ELMEVEX_BrachReturn_Header as BRH left outer join ELMEVEX_COMPANY_WAREHOUSE as CM on BRH.WareHouse_Id =CM.WareHouse_Id left outer join ELMEVEX_COMPANY_WAREHOUSE as CMM on BRH.ToBranch_Id =CMM.WareHouse_Id left outer join ELMEVEX_COMPANY_BRANCH as CB on  BRH.Branch_Id = CB.Branch_Id where 1 = 1"
        ' StrCond goes straight between the filter and ORDER BY with no separator added, so it
        ' must begin with a space and a connector, e.g. " and BRH.Branch_Id = 3". Rows come back
        ' with the highest Mtr_No first.
        HelpQry = HelpQry & StrCond & " Order by Mtr_No desc"

        Dim objHelp As New frmHelp
        Dim GblBranchStruc As New ELMEVEX_BranchTransfer
        Dim dt As DataTable

        ' The dialog is shown only when PopulateControls returns True. Either way it is disposed,
        ' and HelpDT is read afterward.
        If objHelp.PopulateControls(1, "Item  Transfer Help", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        ' Ret is set before the fields are copied. If a copy throws, Ret is set back to False
        ' after the message box.
        Try
            If HelpDT.Rows.Count <> 0 Then
                GblBranchStruc.Ret = True
                ' Columns read without ToString go through late-bound conversion under Option
                ' Strict Off, which throws on a NULL value and lands in the Catch. Columns read
                ' with ToString give an empty string for NULL instead, which suits those coming
                ' from the left joins.
                GblBranchStruc.Return_Id = Trim(HelpDT.Rows(0)("Return_Id"))
                ' Val keeps the leading numeric part of the text and yields 0 when there is none,
                ' e.g. "12A" gives 12 and "" gives 0.
                GblBranchStruc.Mtr_No = Val(HelpDT.Rows(0)("Mtr_No"))
                GblBranchStruc.Mtr_Date = Trim(HelpDT.Rows(0)("Mtr_Date"))
                GblBranchStruc.ToBranch_Id = Val(HelpDT.Rows(0)("ToBranch_Id"))
                ' Branch_Name is taken by position, so this depends on Branch_Name staying the
                ' sixth column (index 5) of the SELECT. Reordering the select list changes what
                ' lands here.
                GblBranchStruc.Branch_Name = Trim(HelpDT.Rows(0)(5).ToString())
                GblBranchStruc.Remarks = Trim(HelpDT.Rows(0)("Remarks").ToString())
                GblBranchStruc.WareHouse = Trim(HelpDT.Rows(0)("WareHouse_Name").ToString())
                GblBranchStruc.WareHouse_Id = Val(HelpDT.Rows(0)("WareHouse_Id"))
                GblBranchStruc.ToWareHouse_Name = Trim(HelpDT.Rows(0)("ToWareHouse_Name").ToString())
                GblBranchStruc.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
            End If
        Catch Excep As Exception
            ' The full exception text, including the stack trace, is shown before Ret is cleared.
            ' Fields copied before the failure keep their values.
            MsgBox(Excep.ToString)
            GblBranchStruc.Ret = False
        End Try
        ELMEVEX_BranchTransferHelp = GblBranchStruc
    End Function

    ''' <summary>
    ''' Lists delivery challans for a lookup and returns the chosen one as an
    ''' ELMEVEX_DeliveryChellanType, following the same fill, show, dispose and read order as the
    ''' transfer lookup.
    ''' </summary>
    Public Function ELMEVEX_DCReturnDisplayHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_DeliveryChellanType
        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}
        StrColName(0) = "Delivery_Chellan_Id"
        StrColName(1) = "Delivery_Chellan_No"
        StrColName(2) = "Branch_Id"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Remarks"
        StrColName(5) = "Fiscal_Year"
        StrColName(6) = "Branch_Name"
        StrColName(7) = "Customer_Name"
        StrColName(8) = "Delivery_Chellan_Date"
        StrColName(9) = "CBranch_Id"
        StrColCap(0) = "Delivery_Chellan_Id"
        StrColCap(1) = "Delivery_Chellan_No"
        StrColCap(2) = "Branch_Id"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Remarks"
        StrColCap(5) = "Fiscal_Year"
        StrColCap(6) = "Branch_Name"
        StrColCap(7) = "Customer_Name"
        StrColCap(8) = "Delivery_Chellan_Date"
        StrColCap(9) = "CBranch_Id"
        StrColWidth(0) = 0
        StrColWidth(1) = 120
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        ' Only Delivery_Chellan_No and Customer_Name get a width. The other columns are selected
        ' only for the copy below.
        StrColWidth(7) = 350
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        ' The customer is joined through the WHERE clause, so a challan without a matching
        ' customer is dropped. The branch join is outer and can leave Branch_Name NULL.
        ' Branch_Name here comes from the challan's CBranch_Id, not its Branch_Id.
        HelpQry = "select Delivery_Chellan_Id,Delivery_Chellan_No,DC.Branch_Id,DC.Customer_Id,DC.Remarks,DC.Fiscal_Year,BM.Branch_Name,  CM.Customer_Name,DC.Delivery_Chellan_Date,CBranch_Id  from ELMEVEX_CUSTOMER_MST as CM,ELMEVEX_Delivery_Chellan_Header as DC  left outer join  ELMEVEX_COMPANY_BRANCH  as BM on DC.CBranch_Id = BM.Branch_Id where DC.Customer_Id=CM.Customer_Id"
        ' StrCond follows an existing condition, so it must start with a space and a connector
        ' such as and.
        HelpQry = HelpQry & StrCond & " Order by CM.Customer_Name"
        Dim objHelp As New frmHelp
        Dim GblDCReturnStruc As New ELMEVEX_DeliveryChellanType
        Dim dt As DataTable
        If objHelp.PopulateControls(1, " DC Return Help", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GblDCReturnStruc.Ret = True
                ' Delivery_Chellan_No goes through Val, so any text after its leading digits is
                ' dropped.
                GblDCReturnStruc.Delivery_Chellan_Id = Val(HelpDT.Rows(0)("Delivery_Chellan_Id"))
                GblDCReturnStruc.Delivery_Chellan_No = Val(HelpDT.Rows(0)("Delivery_Chellan_No"))
                GblDCReturnStruc.Branch_Id = Val(HelpDT.Rows(0)("Branch_Id"))
                GblDCReturnStruc.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                GblDCReturnStruc.Remarks = Trim(HelpDT.Rows(0)("Remarks").ToString())
                GblDCReturnStruc.Fiscal_Year = Trim(HelpDT.Rows(0)("Fiscal_Year").ToString())
                GblDCReturnStruc.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name").ToString())
                GblDCReturnStruc.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                GblDCReturnStruc.Delivery_Chellan_Date = Trim(HelpDT.Rows(0)("Delivery_Chellan_Date"))
                GblDCReturnStruc.CBranch_Id = Trim(HelpDT.Rows(0)("CBranch_Id").ToString())
            End If
        Catch Excep As Exception
            MsgBox(Excep.ToString)
            GblDCReturnStruc.Ret = False
        End Try
        ELMEVEX_DCReturnDisplayHelp = GblDCReturnStruc

    End Function


    ''' <summary>
    ''' Looks up delivery-challan returns, pairing each return header with its challan, customer,
    ''' branch and warehouse, and returns the chosen one as one ELMEVEX_DeliveryChellanType.
    ''' </summary>
    Public Function ELMEVEX_DCReturnDisplaySearchHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_DeliveryChellanType
        ' Sixteen columns are filled, using indexes 0 to 15 of the 17-slot arrays. Only DRR_No and
        ' Customer_Name are given a width.
        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}
        StrColName(0) = "Delivery_Chellan_Id"
        StrColName(1) = "Delivery_Chellan_No"
        StrColName(2) = "Branch_Id"
        StrColName(3) = "Customer_Id"
        StrColName(4) = "Remarks"
        StrColName(5) = "Fiscal_Year"
        StrColName(6) = "Branch_Name"
        StrColName(7) = "DRR_No"
        StrColName(8) = "Customer_Name"
        StrColName(9) = "Delivery_Chellan_Date"
        StrColName(10) = "CBranch_Id"
        StrColName(11) = "DCReturn_Id"
        StrColName(12) = "DRR_Date"
        StrColName(13) = "DC_ID"
        StrColName(14) = "WareHouse_Name"
        StrColName(15) = "WareHouse_Id"
        StrColCap(0) = "Delivery_Chellan_Id"
        StrColCap(1) = "Delivery_Chellan_No"
        StrColCap(2) = "Branch_Id"
        StrColCap(3) = "Customer_Id"
        StrColCap(4) = "Remarks"
        StrColCap(5) = "Fiscal_Year"
        StrColCap(6) = "Branch_Name"
        StrColCap(7) = "DRR_No"
        StrColCap(8) = "Customer_Name"
        StrColCap(9) = "Delivery_Chellan_Date"
        StrColCap(10) = "CBranch_Id"
        StrColCap(11) = "DCReturn_Id"
        StrColCap(12) = "DRR_Date"
        StrColCap(13) = "DC_ID"
        StrColCap(14) = "WareHouse_Name"
        StrColCap(15) = "WareHouse_Id"
        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 400
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        ' Remarks and the return number and date come from the return header DCH, while the
        ' challan fields come from DC. isnull gives '' and 0 when the challan has no warehouse, so
        ' the plain Trim and Val reads of those columns below get a value.
        HelpQry = "select Delivery_Chellan_Id,Delivery_Chellan_No,DC.Branch_Id,DC.Customer_Id,DCH.Remarks,DC.Fiscal_Year,BM.Branch_Name,  DCH.DRR_No,CM.Customer_Name,DC.Delivery_Chellan_Date,CBranch_Id,DCH.DCReturn_Id,DCH.DRR_Date,DCH.DC_ID,isnull(CMW.WareHouse_Name,'') as WareHouse_Name,isnull(DC.WareHouse_Id,0) as WareHouse_Id "
        HelpQry = HelpQry + "  from ELMEVEX_CUSTOMER_MST as CM,ELMEVEX_Delivery_Chellan_Header as DC  left outer join  ELMEVEX_COMPANY_BRANCH  as BM on DC.CBranch_Id = BM.Branch_Id"
        HelpQry = HelpQry + " left outer join ELMEVEX_COMPANY_WAREHOUSE CMW on CMW.WareHouse_Id=DC.WareHouse_Id"
        ' The return header is joined in the WHERE clause, so only challans that have a return row
        ' are listed, with one row per return.
        HelpQry = HelpQry + ",ELMEVEX_DCReturn_Header as DCH where DC.Customer_Id=CM.Customer_Id and DCH.DC_ID = DC.Delivery_Chellan_Id "
        HelpQry = HelpQry & StrCond & " Order by CM.Customer_Name"
        Dim objHelp As New frmHelp
        Dim GblDCReturnStruc As New ELMEVEX_DeliveryChellanType
        Dim dt As DataTable
        If objHelp.PopulateControls(7, " DN Return Help", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GblDCReturnStruc.Ret = True
                GblDCReturnStruc.Delivery_Chellan_Id = Val(HelpDT.Rows(0)("Delivery_Chellan_Id"))
                GblDCReturnStruc.Delivery_Chellan_No = Val(HelpDT.Rows(0)("Delivery_Chellan_No"))
                ' This Val result is overwritten further down by the trimmed date text, so the
                ' later assignment is what the caller sees.
                GblDCReturnStruc.Delivery_Chellan_Date = Val(HelpDT.Rows(0)("Delivery_Chellan_Date"))
                GblDCReturnStruc.DCReturn_Id = Val(HelpDT.Rows(0)("DCReturn_Id"))
                GblDCReturnStruc.DRR_No = Val(HelpDT.Rows(0)("DRR_No"))
                GblDCReturnStruc.DRR_Date = Trim(HelpDT.Rows(0)("DRR_Date"))
                GblDCReturnStruc.Customer_Id = Val(HelpDT.Rows(0)("Customer_Id"))
                GblDCReturnStruc.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                GblDCReturnStruc.DC_ID = Trim(HelpDT.Rows(0)("DC_ID"))
                GblDCReturnStruc.Branch_Name = Trim(HelpDT.Rows(0)("Branch_Name").ToString())
                GblDCReturnStruc.Customer_Name = Trim(HelpDT.Rows(0)("Customer_Name"))
                GblDCReturnStruc.Delivery_Chellan_Date = Trim(HelpDT.Rows(0)("Delivery_Chellan_Date"))
                GblDCReturnStruc.CBranch_Id = Trim(HelpDT.Rows(0)("CBranch_Id").ToString())
                GblDCReturnStruc.WareHouse = Trim(HelpDT.Rows(0)("WareHouse_Name"))
                GblDCReturnStruc.WareHouse_Id = Val(HelpDT.Rows(0)("WareHouse_Id"))
            End If
        Catch Excep As Exception
            MsgBox(Excep.ToString)
            GblDCReturnStruc.Ret = False
        End Try
        ELMEVEX_DCReturnDisplaySearchHelp = GblDCReturnStruc

    End Function

    ''' <summary>
    ''' Looks up payment collection slips joined to their branch and customer, and returns the
    ''' chosen slip as an ELMEVEX_PaymentCollectionType.
    ''' </summary>
    Public Function ELMEVEX_PaymentCollectionHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_PaymentCollectionType
        StrColName = New Object(10) {}
        StrColCap = New Object(10) {}
        StrColWidth = New Object(10) {}
        StrColName(0) = "PCSId"
        StrColName(1) = "PCSNo"
        StrColName(2) = "PCSDate"
        StrColName(3) = "CustomerId"
        StrColName(4) = "Customer_Code"
        StrColName(5) = "Customer_Name"
        StrColName(6) = "Remarks"
        StrColName(7) = "BranchId"
        StrColName(8) = "Branch_Name"
        StrColName(9) = "Branch_Code"
        ' Index 10 gets a name but no caption or width, so those two slots stay Nothing.
        StrColName(10) = "F"
        StrColCap(0) = "PCSId"
        StrColCap(1) = "PCS No"
        StrColCap(2) = "PCS Date"
        StrColCap(3) = "Customer Id"
        StrColCap(4) = "Customer Code"
        StrColCap(5) = "Customer Name"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "BranchId"
        StrColCap(8) = "Branch Name"
        StrColCap(9) = "Branch Code"
        StrColWidth(0) = 0
        StrColWidth(1) = 50
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 200
        StrColWidth(6) = 200
        StrColWidth(7) = 0
        StrColWidth(8) = 200
        StrColWidth(9) = 0
        ' Both joins are inner, through the WHERE clause, so a slip whose customer or branch is
        ' missing is not listed. PCSDate is turned into day/month/year text with style 103.
        HelpQry = "select PCSId,PCSNo,convert(varchar(10),PCSDate,103)  as PCSDate" & ",CustomerId,Customer_Code,Customer_Name, Remarks" & ",BranchId,Branch_Name,Branch_Code from ELMEVEXPaymentCollectionSlip PC " & ",elmevex_Branch_mst B ,elmevex_Customer_mst C where " & " pc.CustomerId=c.Customer_Id and pc.BranchId=b.Branch_Id "

        ' Slips are listed by PCSNo, highest first. As in the other lookups, StrCond must open
        ' with a space and a connector.
        HelpQry = HelpQry & StrCond & " Order by PCSNo Desc"
        Dim objHelp As New frmHelp
        Dim GblPaymentCollection As New ELMEVEX_PaymentCollectionType
        Dim dt As DataTable
        If objHelp.PopulateControls(2, " Payment Collection Help", 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GblPaymentCollection.Ret = True
                ' Column lookups by name in a DataTable ignore case, so the lowercase names here
                ' match the mixed-case aliases from the query.
                GblPaymentCollection.PCSNo = Trim(HelpDT.Rows(0)("pcsno"))
                GblPaymentCollection.PCSDate = Trim(HelpDT.Rows(0)("pcsdate"))
                GblPaymentCollection.PCSId = Val(HelpDT.Rows(0)("pcsid"))
                GblPaymentCollection.BranchCode = Trim(HelpDT.Rows(0)("branch_code"))
                GblPaymentCollection.BranchId = Val(HelpDT.Rows(0)("branchid"))
                GblPaymentCollection.BranchName = Trim(HelpDT.Rows(0)("branch_name"))
                GblPaymentCollection.CustomerId = Val(HelpDT.Rows(0)("customerid"))
                GblPaymentCollection.CustomerCode = Trim(HelpDT.Rows(0)("customer_Code"))
                GblPaymentCollection.CustomerName = Trim(HelpDT.Rows(0)("customer_Name"))
                GblPaymentCollection.Remarks = Trim(HelpDT.Rows(0)("Remarks"))

            End If
        Catch Excep As Exception
            ' Unlike the other helpers, this Catch does not reset Ret. An error after Ret = True
            ' therefore returns True, with the fields filled up to the failing read.
            MsgBox(Excep.ToString)
        End Try
        ELMEVEX_PaymentCollectionHelp = GblPaymentCollection

    End Function


#End Region

End Class
End Namespace
