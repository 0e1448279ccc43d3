' Provides pick-list lookups for finished-fabric batches, job work programmes and finished-fabric
' purchase orders. Each function fills the shared StrColName, StrColCap and StrColWidth arrays and
' the HelpQry text, then opens a frmHelp dialog that runs the query and leaves the picked row in
' HelpDT. The function then copies row 0 of HelpDT into a result structure and sets its Ret flag.
' The order matters: layout and query must be set before PopulateControls, and HelpDT is read only
' after the dialog has been disposed. Option Strict Off lets the DataRow values, typed as Object,
' be assigned straight into the structure fields without explicit casts.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lets the user pick a batch without company details; the company fields of the returned
    ''' structure are not filled here.
    ''' </summary>
    Public Function FinFabricBatch_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As FinishFabricBatch_Type
        ' ReDim without Preserve clears the shared arrays, so no layout from an earlier picker
        ' carries over; entries 0 to 4 describe the query's five columns in select order.
        ReDim StrColName(5), StrColCap(5), StrColWidth(5)
        StrColName(0) = "FinFabric_Batch_Id" : StrColName(1) = "FinFabric_Batch_No" : StrColName(2) = "FinFabric_Batch_Type" : StrColName(3) = "TotalBatchQty" : StrColName(4) = "AvailableQty"
        StrColCap(0) = "Batch Id" : StrColCap(1) = "Batch No" : StrColCap(2) = "Type" : StrColCap(3) = "Total Qty" : StrColCap(4) = "Available Qty"
        ' The batch id gets width 0 but is still selected, so its value reaches HelpDT and is
        ' returned as FinFabric_Batch_Id.
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 80 : StrColWidth(3) = 100 : StrColWidth(4) = 100
        ' AvailableQty is worked out in SQL as in-quantity minus out-quantity; for example 500 in
        ' and 320 out gives 180.
        HelpQry = " Select tblFinFabric_Batch_Master.FinFabric_Batch_Id,tblFinFabric_Batch_Master.FinFabric_Batch_No,tblFinFabric_Batch_Master.FinFabric_Batch_Type,tblFinFabric_Batch_Master.FinFabric_Batch_In_Qty as TotalBatchQty,(tblFinFabric_Batch_Master.FinFabric_Batch_In_Qty - tblFinFabric_Batch_Master.FinFabric_Batch_Out_Qty ) as AvailableQty From tblFinFabric_Batch_Master"
        Dim frmH As New frmHelp
        ' The dialog opens only when PopulateControls returns True; HelpDT is read below whether
        ' or not it was shown.
        If frmH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FinFabricBatch_Help.Ret = True
                ' Val turns the id text into a number and gives 0 when the text is not numeric,
                ' while Trim strips padding from the text columns.
                FinFabricBatch_Help.FinFabric_Batch_Id = Val(HelpDT.Rows(0)(0))
                FinFabricBatch_Help.FinFabric_Batch_No = Trim(HelpDT.Rows(0)(1))
                FinFabricBatch_Help.FinFabric_Batch_Type = Trim(HelpDT.Rows(0)(2))
                FinFabricBatch_Help.FinFabric_Batch_Total_Qty = Val(HelpDT.Rows(0)(3))
                FinFabricBatch_Help.FinFabric_Batch_Available_Qty = Val(HelpDT.Rows(0)(4))
            Else
                ' No selected row means nothing was picked, and callers check Ret before using the
                ' other fields.
                FinFabricBatch_Help.Ret = False
            End If
        Catch EX As Exception
            ' Any failure while copying the row is shown to the user as the full exception text,
            ' and no exception reaches the caller.
            MsgBox(EX.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same flow as the plain batch picker, but each batch is joined to its company so the company
    ''' id and name are also returned.
    ''' </summary>
    Public Function FinishFabricBatch_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As FinishFabricBatch_Type
        ReDim StrColName(7), StrColCap(7), StrColWidth(7)
        StrColName(0) = "COMPANY_ID" : StrColName(1) = "COMPANY_NAME" : StrColName(2) = "FinFabric_Batch_Id" : StrColName(3) = "FinFabric_Batch_No" : StrColName(4) = "FinFabric_Batch_Type" : StrColName(5) = "TotalBatchQty" : StrColName(6) = "AvailableQty"
        StrColCap(0) = "CompanyId" : StrColCap(1) = "Company" : StrColCap(2) = "Batch Id" : StrColCap(3) = "Batch No" : StrColCap(4) = "Type" : StrColCap(5) = "Total Qty" : StrColCap(6) = "Available Qty"
        ' Company id and batch id are hidden with width 0 yet are still read back by position as
        ' columns 0 and 2.
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 80 : StrColWidth(4) = 80 : StrColWidth(5) = 100 : StrColWidth(6) = 100
        ' Where 1=1 leaves the query open to more " And" clauses; here it is followed by the
        ' company join condition.
        HelpQry = " Select COMPANY_MST.COMPANY_ID,COMPANY_MST.COMPANY_NAME,tblFinFabric_Batch_Master.FinFabric_Batch_Id,tblFinFabric_Batch_Master.FinFabric_Batch_No,tblFinFabric_Batch_Master.FinFabric_Batch_Type,tblFinFabric_Batch_Master.FinFabric_Batch_In_Qty as TotalBatchQty,(tblFinFabric_Batch_Master.FinFabric_Batch_In_Qty - tblFinFabric_Batch_Master.FinFabric_Batch_Out_Qty ) as AvailableQty From COMPANY_MST,tblFinFabric_Batch_Master Where 1=1 " & _
        " And COMPANY_MST.COMPANY_ID = tblFinFabric_Batch_Master.Company_Id"
        Dim frmH As New frmHelp
        If frmH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FinishFabricBatch_Help.Ret = True
                ' Columns are read by position, so the select list order and these indexes must
                ' change together.
                FinishFabricBatch_Help.COMPANY_ID = Val(HelpDT.Rows(0)(0))
                FinishFabricBatch_Help.COMPANY_NAME = Trim(HelpDT.Rows(0)(1))
                FinishFabricBatch_Help.FinFabric_Batch_Id = Val(HelpDT.Rows(0)(2))
                FinishFabricBatch_Help.FinFabric_Batch_No = Trim(HelpDT.Rows(0)(3))
                FinishFabricBatch_Help.FinFabric_Batch_Type = Trim(HelpDT.Rows(0)(4))
                FinishFabricBatch_Help.FinFabric_Batch_Total_Qty = Val(HelpDT.Rows(0)(5))
                FinishFabricBatch_Help.FinFabric_Batch_Available_Qty = Val(HelpDT.Rows(0)(6))
            Else
                FinishFabricBatch_Help.Ret = False
            End If
        Catch EX As Exception
            MsgBox(EX.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up open job work orders, those with LotClose 'N', joined to their booked order header
    ''' and production unit, newest first.
    ''' </summary>
    Public Function JWPNOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClosed As Boolean = False) As WOTYPE
        ReDim StrColName(17), StrColCap(17), StrColWidth(17)
        ' Unlike the batch pickers, this one sets every width entry, and most id and extra columns
        ' are given width 0.
        StrColName(0) = "WoNo" : StrColName(1) = "WoDt" : StrColName(2) = "Unit" : StrColName(3) = "W.DelDt" : StrColName(4) = "UnitId" : StrColName(5) = "Q.Ipono" : StrColName(6) = "Style" : StrColName(7) = "Garment" : StrColName(8) = "Season" : StrColName(9) = "WoQty" : StrColName(10) = "Buyer" : StrColName(11) = "BuyerID" : StrColName(12) = "Started" : StrColName(13) = "Company" : StrColName(14) = "CompanyId" : StrColName(15) = "SuppCostNo" : StrColName(16) = "ConfirmCost" : StrColName(17) = "Division"
        StrColCap(0) = "JWP NO" : StrColCap(1) = "JWP Date" : StrColCap(2) = "Production Unit" : StrColCap(3) = "Del Req. Date" : StrColCap(4) = "UnitId" : StrColCap(5) = "IpoNO" : StrColCap(6) = "Style" : StrColCap(7) = "Garment" : StrColCap(8) = "Season" : StrColCap(9) = "Qty" : StrColCap(10) = "Buyer" : StrColCap(11) = "BuyerId" : StrColCap(12) = "Started" : StrColCap(13) = "Company" : StrColCap(14) = "CompanyId" : StrColCap(15) = "SuppCostNo" : StrColCap(16) = "ConfirmCost" : StrColCap(17) = "Division"
        StrColWidth(0) = 60 : StrColWidth(1) = 70 : StrColWidth(2) = 100 : StrColWidth(3) = 70 : StrColWidth(4) = 0 : StrColWidth(5) = 50 : StrColWidth(6) = 80 : StrColWidth(7) = 100 : StrColWidth(8) = 100 : StrColWidth(9) = 0 : StrColWidth(10) = 0
        StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 100 : StrColWidth(16) = 0 : StrColWidth(17) = 0

        ' Style 103 in Convert gives day/month/year text, so WoDt and DelDt come back as strings
        ' rather than date values.
        HelpQry = " Select W.WoNo,Convert(Varchar(10),W.WoDt,103) as WoDt, " & _
                " G.AccName as Unit,Convert(Varchar(10), W.DelDt, 103) as DelDt, " & _
                " W.UnitId,Q.Ipono,Style, " & _
                " Garment, Season,WoQty,Buyer,BuyerId, " & _
                " W.Started, Q.Company, Q.CompanyId, W.SuppCostNo,W.ConfirmCost,Q.Division From " & _
                " QryBookedOrderHeader Q,tblWOHdr W, tblGenMst G Where " & _
                " W.UnitId = G.AccId And W.Ipono=Q.Ipono " & _
                " And W.LotClose = 'N'  "
        ' With buyer checking on, only the buyers in gblUserDet.strBuyerIds are shown; that value
        ' is joined onto "in" exactly as stored, so it must already be a bracketed SQL list.
        If blnChkBuyerLog = True Then
            HelpQry = HelpQry & " And Q.BuyerId in " & gblUserDet.strBuyerIds
            ' Buyer-login users are also limited to orders entered under their own user id.
            If gblUserDet.blnBuyerlog = True Then
                HelpQry = HelpQry & " And Q.UserId =" & Val(gblUserDet.intUserId)

            End If
        End If
        ' StrCond is added exactly as passed, so it has to start with " And" and must come before
        ' the Order by added next.
        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by WoNo Desc"
        Dim frmH As New frmHelp
        ' The label shows when the list is filtered by buyer; its text changes only for
        ' buyer-login users and otherwise keeps the label's default text.
        If blnChkBuyerLog = True Then
            frmH.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                frmH.lblLog.Text = "Buyer+User Loged Help"
            End If

        Else
            frmH.lblLog.Visible = False
        End If
        ' FromOtherDB is set on the form before PopulateControls runs on the next line.
        frmH.FromOtherDB = True
        If frmH.PopulateControls(0, "JWPNO HELP", 1, Trim(StrDeftext), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' These values are assigned as the row gives them, without Val or Trim; some are
                ' read by position and some by column name.
                JWPNOHelp.WONO = HelpDT.Rows(0)(0)
                JWPNOHelp.WODate = HelpDT.Rows(0)("WODt")
                JWPNOHelp.Ipono = HelpDT.Rows(0)(5)
                JWPNOHelp.Style = HelpDT.Rows(0)("Style")
                JWPNOHelp.Garment = HelpDT.Rows(0)("Garment")
                JWPNOHelp.Season = HelpDT.Rows(0)("Season")
                JWPNOHelp.Qty = HelpDT.Rows(0)("WoQty")
                JWPNOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                JWPNOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                JWPNOHelp.Unit = HelpDT.Rows(0)("Unit")
                JWPNOHelp.UnitId = HelpDT.Rows(0)("UnitID")
                ' Index 3 is the DelDt column, formatted text from the query.
                JWPNOHelp.DelDt = HelpDT.Rows(0)(3)
                JWPNOHelp.Started = HelpDT.Rows(0)("Started")
                JWPNOHelp.Company = HelpDT.Rows(0)("Company")
                JWPNOHelp.CompanyId = HelpDT.Rows(0)("CompanyId")
                JWPNOHelp.ConfirmCost = HelpDT.Rows(0)("ConfirmCost")
                JWPNOHelp.SuppCostNo = HelpDT.Rows(0)("SuppCostNo")
                JWPNOHelp.Division = HelpDT.Rows(0)("Division")
                JWPNOHelp.Ret = True
            Else
                JWPNOHelp.Ret = False
            End If
        Catch EX As Exception
            MsgBox(EX.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds the programme-sheet version of the job work picker and returns it in the same WOTYPE
    ''' structure; here blnChkBuyerLog only changes the label, and no buyer filter is added to the
    ''' query.
    ''' </summary>
    Public Function BHouse_JWPNOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClosed As Boolean = False) As WOTYPE
        ReDim StrColName(11), StrColCap(11), StrColWidth(11)
        StrColName(0) = "PROGRAM_SHEET_ID" : StrColName(1) = "PROGRAM_NUMBER" : StrColName(2) = "JWP_DATE" : StrColName(3) = "Style" : StrColName(4) = "DiviSion" : StrColName(5) = "GARMENT" : StrColName(6) = "SEASON" : StrColName(7) = "BUYER" : StrColName(8) = "BUYER_ID" : StrColName(9) = "Qty" : StrColName(10) = "ImagePath"
        StrColCap(0) = "PROGRAM SHEET ID" : StrColCap(1) = "JWP NO" : StrColCap(2) = "JWP Date" : StrColCap(3) = "Style" : StrColCap(4) = "DiviSion" : StrColCap(5) = "GARMENT" : StrColCap(6) = "SEASON" : StrColCap(7) = "BUYER" : StrColCap(8) = "BUYER_ID" : StrColCap(9) = "Qty" : StrColCap(10) = "ImagePath"
        StrColWidth(0) = 0 : StrColWidth(1) = 70 : StrColWidth(2) = 80 : StrColWidth(3) = 80 : StrColWidth(4) = 0 : StrColWidth(5) = 150 : StrColWidth(6) = 100 : StrColWidth(7) = 150 : StrColWidth(8) = 0 : StrColWidth(9) = 80 : StrColWidth(10) = 0

        ' Qty is the constant 0 in this query, so the returned Qty is always 0, and Isnull turns a
        ' missing image path into empty text.
        HelpQry = " SELECT PROGRAM_SHEET_ID,PROGRAM_NUMBER as JWP_NO,convert(varchar(10),PROGRAM_SHEET_DATE,103) as JWP_DATE, " & _
                    " LD.STYLE as Style ,department_description as DiviSion,GM.GARMENT_DESCRIPTION as GARMENT, SEASON_DESCRIPTION as SEASON," & _
                    "buyer_name AS BUYER,LD.BUYER_ID, 0 as Qty,Isnull(LD.Image_path,'') as ImagePath " & _
                    " FROM PROGRAM_SHEET AS PS (nolock),FACTORY_MST AS F (nolock),BULK_ORDER AS B (nolock),LINK_DETAIL AS LD (nolock)," & _
                    "department_mst as gd (nolock), GARMENT_MST AS GM (nolock),SEASON_MST AS SM (nolock),BUYER_MST AS BM (nolock),factory_Mst as FM " & _
                    "Where(F.FACTORY_ID = PS.FACTORY_ID And B.BULK_ORDER_ID = PS.BULK_ORDER_ID) and LD.BULK_ORDER_ID = B.BULK_ORDER_ID " & _
                    "and gd.department_id = ld.department_id and LD.GARMENT_ID=GM.GARMENT_ID and SM.SEASON_ID=LD.SEASON_ID and  BM.BUYER_ID= LD.BUYER_ID " & _
                    "And PS.FACTORY_ID=FM.FACTORY_ID"

        ' Conditions in StrCond follow the join conditions directly, so they must begin with "
        ' And".
        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by PROGRAM_SHEET_ID Desc"
        Dim frmH As New frmHelp
        If blnChkBuyerLog = True Then
            frmH.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                frmH.lblLog.Text = "Buyer+User Loged Help"
            End If

        Else
            frmH.lblLog.Visible = False
        End If
        frmH.FromOtherDB = True
        ' This call passes 1 as its first argument, where JWPNOHelp passes 0.
        If frmH.PopulateControls(1, "JWPNO HELP", 1, Trim(StrDeftext), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' The programme sheet id in column 0 is stored in the Ipono field and the JWP
                ' number in WONO, so callers of this picker read these fields with those meanings.
                BHouse_JWPNOHelp.Ipono = HelpDT.Rows(0)(0)
                BHouse_JWPNOHelp.WONO = HelpDT.Rows(0)(1)
                BHouse_JWPNOHelp.WODate = HelpDT.Rows(0)(2)
                BHouse_JWPNOHelp.Style = HelpDT.Rows(0)(3)  'Style
                BHouse_JWPNOHelp.Division = HelpDT.Rows(0)(4) 'Department
                BHouse_JWPNOHelp.Garment = HelpDT.Rows(0)(5)  'Garment
                BHouse_JWPNOHelp.Season = HelpDT.Rows(0)(6)    'Season
                ' Qty comes from column 9 while Buyer and BuyerID come from 7 and 8, so the
                ' assignments do not follow column order.
                BHouse_JWPNOHelp.Qty = HelpDT.Rows(0)(9)  'WoQty
                BHouse_JWPNOHelp.Buyer = HelpDT.Rows(0)(7)  'Buyer
                BHouse_JWPNOHelp.BuyerID = HelpDT.Rows(0)(8)  'BuyerID
                BHouse_JWPNOHelp.ImageFileName = HelpDT.Rows(0)(10)  'image
                BHouse_JWPNOHelp.Ret = True
            Else
                BHouse_JWPNOHelp.Ret = False
            End If
        Catch EX As Exception
            MsgBox(EX.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up finished-fabric purchase orders with vendor and company names, newest first;
    ''' DefText and StrCond are required here.
    ''' </summary>
    Public Function FinishedFabricPONO_Help(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPOType

        ReDim StrColName(11), StrColCap(11), StrColWidth(11)
        StrColName(0) = "PurNo" : StrColName(1) = "PoDt" : StrColName(2) = "DelDt" : StrColName(3) = "Vendor_Id" : StrColName(4) = "AccName" : StrColName(5) = "Company_Id" : StrColName(6) = "Company" : StrColName(7) = "Source" : StrColName(8) = "Curr" : StrColName(9) = "PurType" : StrColName(10) = "PoType" : StrColName(11) = "PoNo"
        StrColCap(0) = "Po No" : StrColCap(1) = "Po Dt" : StrColCap(2) = "Del Dt" : StrColCap(3) = "Vendor Id" : StrColCap(4) = "Vendor" : StrColCap(5) = "Company Id" : StrColCap(6) = "Company" : StrColCap(7) = "Source" : StrColCap(8) = "Curr" : StrColCap(9) = "PurType" : StrColCap(10) = "PoType" : StrColName(11) = "PoNo"
        StrColWidth(0) = 50 : StrColWidth(1) = 70 : StrColWidth(2) = 70 : StrColWidth(3) = 0 : StrColWidth(4) = 100 : StrColWidth(5) = 0 : StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 50 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0
        ' By default only orders with PoClose 'N' are listed; passing blnPoClose False keeps
        ' closed orders as well.
        If blnPoClose = True Then StrCond = StrCond & " and H.PoClose='N'"
        ' StrCond sits between the join conditions and the Order by, so it must begin with " and".
        HelpQry = "Select H.FinFabric_Pono as PurNO, Convert(Varchar(10), H.FinFabric_PoDate, 103) as PoDt, " & _
                    " Convert( Varchar(10), H.FinFabric_DelDate, 103) as DelDt, H.Vendor_Id, G.AccName, " & _
                    " H.Company_Id, C.Company, H.Source, H.Currc as Curr, " & _
                    " H.PurType_O_G as PurType, H.PoType_R_A as PoType, H.FinFabric_Po_Id as Pono" & _
                    " From tblFinFabricPurchaseHdr H, " & _
                    " tblCompanyMst C, tblGenMst G Where H.Company_Id = C.CompanyId And G.AccId = H.Vendor_Id " & _
                    StrCond & " Order by H.FinFabric_Po_Id Desc "
        Dim frmH As New frmHelp
        If frmH.PopulateControls(0, "Finished Fabric PoNo Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FinishedFabricPONO_Help.Ret = True
                FinishedFabricPONO_Help.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
                ' PONO takes the internal purchase order id, aliased Pono in the query, while
                ' PurNo holds the visible order number.
                FinishedFabricPONO_Help.PONO = Val(HelpDT.Rows(0)("PoNo"))
                FinishedFabricPONO_Help.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
                ' Appending "" turns a null DelDt into empty text before Trim, and Source on the
                ' next lines is handled the same way.
                FinishedFabricPONO_Help.DelDt = Trim(HelpDT.Rows(0)("DelDt") & "")
                FinishedFabricPONO_Help.Vendor = Trim(HelpDT.Rows(0)("AccName"))
                FinishedFabricPONO_Help.vendorId = Val(HelpDT.Rows(0)("Vendor_Id"))
                FinishedFabricPONO_Help.Company = Trim(HelpDT.Rows(0)("Company"))
                FinishedFabricPONO_Help.CompanyId = Val(HelpDT.Rows(0)("Company_Id"))
                FinishedFabricPONO_Help.PoType = Trim(HelpDT.Rows(0)("PoType"))
                FinishedFabricPONO_Help.PurType = Trim(HelpDT.Rows(0)("PurType"))
                FinishedFabricPONO_Help.Source = Trim(HelpDT.Rows(0)("Source") & "")
                FinishedFabricPONO_Help.Curr = Trim(HelpDT.Rows(0)("Curr"))
            End If
        Catch EX As Exception
            ' When copying the row fails, the result is marked not found and the exception text is
            ' shown.
            FinishedFabricPONO_Help.Ret = False
            MsgBox(EX.ToString)
        End Try
    End Function

End Class
End Namespace
