' Each function here opens a modal frmHelp lookup and returns the row the user picked. They share
' class-level state: each function first refills the StrColName, StrColCap and StrColWidth arrays
' and the HelpQry SQL text, then creates the dialog. After disposing the dialog, it reads only row
' 0 of the shared HelpDT table into its own result structure. The Ret flag in that structure tells
' the caller whether a row was picked. A caller's StrCond is pasted verbatim into the WHERE clause
' ahead of ORDER BY, so it must begin with a connective such as " And".
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Lists open work orders (LotClose = 'N') that have at least one tblBomTrimDtl row.
    ''' blnWithCancel and blnWithClosed are accepted but not read in this body.
    ''' </summary>
    Public Function TrimFOSNOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClosed As Boolean = False) As WOTYPE
        ' ReDim without Preserve discards the previous lookup's columns and gives 21 slots (0 to
        ' 20). Only 0 to 16 are filled, so the rest stay Nothing.
        ReDim StrColName(20), StrColCap(20), StrColWidth(20)
        ' Index i in StrColName, StrColCap and StrColWidth describes the same grid column, so the
        ' three lists must stay aligned when a column is added or moved.
        StrColName(0) = "WoNo"
        StrColName(1) = "WoDt"
        StrColName(2) = "Unit"
        StrColName(3) = "W.DelDt"
        StrColName(4) = "UnitId"
        StrColName(5) = "Q.Ipono"
        StrColName(6) = "Style"
        StrColName(7) = "Garment"
        StrColName(8) = "Season"
        StrColName(9) = "WoQty"
        StrColName(10) = "Buyer"
        StrColName(11) = "BuyerID"
        StrColName(12) = "Started"
        StrColName(13) = "Company"
        StrColName(14) = "CompanyId"
        StrColName(15) = "SuppCostNo"
        StrColName(16) = "ConfirmCost"
        StrColCap(0) = "IO.No."
        StrColCap(1) = "IO.Date"
        StrColCap(2) = "Production Unit"
        StrColCap(3) = "Del Req. Date"
        StrColCap(4) = "UnitId"
        StrColCap(5) = "IpoNO"
        StrColCap(6) = "Style"
        StrColCap(7) = "Garment"
        StrColCap(8) = "Season"
        StrColCap(9) = "Qty"
        StrColCap(10) = "Buyer"
        StrColCap(11) = "BuyerId"
        StrColCap(12) = "Started"
        StrColCap(13) = "Company"
        StrColCap(14) = "CompanyId"
        StrColCap(15) = "SuppCostNo"
        StrColCap(16) = "ConfirmCost"
        ' Some columns get width 0 here, such as UnitId, WoQty, Buyer and CompanyId. HelpQry still
        ' selects them, and several are copied into the result below.
        StrColWidth(0) = 60
        StrColWidth(1) = 70
        StrColWidth(2) = 100
        StrColWidth(3) = 70
        StrColWidth(4) = 0
        StrColWidth(5) = 50
        StrColWidth(6) = 80
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0
        ' Dates are converted with style 103, so WoDt and DelDt arrive as dd/mm/yyyy text. Joining
        ' tblBomTrimDtl gives one row per detail line, and Distinct folds those back to one row
        ' per work order.
        HelpQry = " Select Distinct W.WoNo,Convert(Varchar(10),W.WoDt,103) as WoDt, " & _
        " G.AccName as Unit,Convert(Varchar(10), W.DelDt, 103) as DelDt, " & _
        " W.UnitId,Q.Ipono,Style, " & _
        " Garment, Season,WoQty,Buyer,BuyerId, " & _
        " W.Started, Q.Company, Q.CompanyId, W.SuppCostNo,W.ConfirmCost " & _
        " From  QryBookedOrderHeader Q,tblWOHdr W,tblBomTrimDtl B, tblGenMst G Where " & _
        " W.UnitId = G.AccId And W.Ipono=Q.Ipono And W.Wono=B.Wono And W.LotClose = 'N'  "
        ' strBuyerIds is appended straight after "in", so it must already be a parenthesised list
        ' such as "(3,7)". The UserId filter is added only on top of the buyer filter, never
        ' alone.
        If blnChkBuyerLog = True Then
            HelpQry = HelpQry & " And Q.BuyerId in " & gblUserDet.strBuyerIds
            If gblUserDet.blnBuyerlog = True Then
                HelpQry = HelpQry & " And Q.UserId =" & Val(gblUserDet.intUserId)
            End If
        End If
        ' Appended after the LotClose test and before ORDER BY, so an empty StrCond leaves the
        ' base query unchanged.
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry + StrCond
        End If
        HelpQry = HelpQry & " Order by W.WoNo Desc"
        Dim Frm As New frmHelp
        ' The label is shown whenever the buyer filter is applied. Its text is replaced only when
        ' the user-level filter is also on; otherwise it keeps the text it already had.
        If blnChkBuyerLog = True Then
            Frm.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                Frm.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            Frm.lblLog.Visible = False
        End If
        ' The dialog is shown only when PopulateControls returns True. HelpDT is read afterwards
        ' either way.
        If Frm.PopulateControls(0, "Issue Order Help", 1, Trim(StrDeftext), True) Then
            Frm.ShowDialog()
        End If
        ' HelpDT belongs to the class, not the form, so it can still be read after the form is
        ' disposed.
        Frm.Dispose()
        Try
            With TrimFOSNOHelp
                ' Ordinal and named lookups are mixed. Column 0 is WoNo, 5 is Ipono and 3 is the
                ' converted DelDt text. Reordering the SELECT list would shift the ordinals but
                ' not the named lookups.
                If HelpDT.Rows.Count <> 0 Then
                    .WONO = HelpDT.Rows(0)(0)
                    .WODate = HelpDT.Rows(0)("WODt")
                    .Ipono = HelpDT.Rows(0)(5)
                    .Style = HelpDT.Rows(0)("Style")
                    .Garment = HelpDT.Rows(0)("Garment")
                    .Season = HelpDT.Rows(0)("Season")
                    .Qty = HelpDT.Rows(0)("WoQty")
                    .Buyer = HelpDT.Rows(0)("Buyer")
                    .BuyerID = HelpDT.Rows(0)("BuyerID")
                    .Unit = HelpDT.Rows(0)("Unit")
                    .UnitId = HelpDT.Rows(0)("UnitID")
                    .DelDt = HelpDT.Rows(0)(3)
                    .Started = HelpDT.Rows(0)("Started")
                    .Company = HelpDT.Rows(0)("Company")
                    .CompanyId = HelpDT.Rows(0)("CompanyId")
                    .ConfirmCost = HelpDT.Rows(0)("ConfirmCost")
                    .SuppCostNo = HelpDT.Rows(0)("SuppCostNo")
                    .Ret = True
                Else
                    .Ret = False
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists finished-fabric issue headers, limited by the joins to issues whose Wono has a work
    ''' order with a matching order header. Newest issue numbers come first.
    ''' </summary>
    Public Function IssueNoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As IssueNoType
        ReDim StrColName(5), StrColCap(5), StrColWidth(5)
        StrColName(0) = "FinFabric_Issue_Id"
        StrColName(1) = "FinFabric_IssueNo"
        StrColName(2) = "FinFabric_Issue_Date"
        StrColName(3) = "Wono"
        StrColName(4) = "Receiver_Name"
        StrColCap(0) = "Issue ID"
        StrColCap(1) = "Issue No"
        StrColCap(2) = "Issue Date"
        StrColCap(3) = "IO No"
        StrColCap(4) = "Receiver Name"
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80


        ' StrCond sits between the last join condition and ORDER BY. It may filter on FI, W or O
        ' columns because all three are in scope.
        HelpQry = " select FI.FinFabric_Issue_Id,FI.FinFabric_IssueNo,Convert(varchar(10),FI.FinFabric_Issue_Date,103) as FinFabric_Issue_Date ,FI.Wono,FI.Receiver_Name " & _
                  " from tblFinFabricIssueHdr FI,tblwoHdr W,tblOrderHdr O Where FI.Wono=W.Wono And W.Ipono=O.Ipono " & _
                  StrCond & " Order by FI.FinFabric_IssueNo  Desc "

        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "Issue No Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()
        Try
            With IssueNoHelp
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    ' Val turns the ID and number into numbers, giving 0 for non-numeric text.
                    ' Columns 2 and 4 go through ToString, so a null becomes an empty string.
                    ' Column 3 has no ToString, so a null Wono throws and reaches the Catch.
                    .FinFabric_Issue_Id = Val(HelpDT.Rows(0)(0))
                    .FinFabric_IssueNo = Val(HelpDT.Rows(0)(1))
                    .FinFabric_Issue_Date = Trim(HelpDT.Rows(0)(2).ToString)
                    .Wono = Trim(HelpDT.Rows(0)(3))
                    .Receiver_Name = Trim(HelpDT.Rows(0)(4).ToString)
                Else
                    .Ret = False
                End If
            End With
        Catch ex As Exception
            ' Ret is forced to False even when some fields were already copied, so callers should
            ' test Ret before reading the other fields.
            IssueNoHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same flow as IssueNoHelp but on tblTrimIssueHdr alone. "Where 1=1" lets StrCond always start
    ''' with " And", even though there is no join condition to follow.
    ''' </summary>
    Public Function TrimIssueNoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As TrimIssueNoType
        ReDim StrColName(5), StrColCap(5), StrColWidth(5)
        StrColName(0) = "Trim_Issue_Id"
        StrColName(1) = "Trim_IssueNo"
        StrColName(2) = "Trim_Issue_Date"
        StrColName(3) = "Wono"
        StrColName(4) = "Receiver_Name"
        StrColCap(0) = "Issue ID"
        StrColCap(1) = "Issue No"
        StrColCap(2) = "Issue Date"
        StrColCap(3) = "IO No"
        StrColCap(4) = "Receiver Name"
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80


        HelpQry = " select Trim_Issue_Id,Trim_IssueNo,Convert(varchar(10),Trim_Issue_Date,103) as Trim_Issue_Date ,Wono,Receiver_Name " & _
                  " from tblTrimIssueHdr Where 1=1 " & _
                  StrCond & " Order by Trim_IssueNo Desc "

        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "Issue No Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()
        Try
            With TrimIssueNoHelp
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    .Trim_Issue_Id = Val(HelpDT.Rows(0)(0))
                    .Trim_IssueNo = Val(HelpDT.Rows(0)(1))
                    ' Unlike the fabric version, the issue date is trimmed without ToString, so a
                    ' null Trim_Issue_Date throws and ends with Ret = False.
                    .Trim_Issue_Date = Trim(HelpDT.Rows(0)(2))
                    .Wono = Trim(HelpDT.Rows(0)(3))
                    .Receiver_Name = Trim(HelpDT.Rows(0)(4).ToString)
                Else
                    .Ret = False
                End If
            End With
        Catch ex As Exception
            TrimIssueNoHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' DefText and StrCond are required here. blnPoClose defaults to True, which limits the list to
    ''' purchase orders whose PoClose is 'N'.
    ''' </summary>
    Public Function Yarn_DistinctPONO_Help(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPOType
        ReDim StrColName(11), StrColCap(11), StrColWidth(11)
        StrColName(0) = "PoNo"
        StrColName(1) = "PurNo"
        StrColName(2) = "PoDt"
        StrColName(3) = "DelDt"
        StrColName(4) = "Vendor_Id"
        StrColName(5) = "AccName"
        StrColName(6) = "Company_Id"
        StrColName(7) = "Company"
        StrColName(8) = "Source"
        StrColName(9) = "Curr"
        StrColName(10) = "PurType"
        StrColName(11) = "PoType"

        StrColCap(0) = "Po id"
        StrColCap(1) = "Po No"
        StrColCap(2) = "Po Dt"
        StrColCap(3) = "Del Dt"
        StrColCap(4) = "Vendor Id"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "Company Id"
        StrColCap(7) = "Company"
        StrColCap(8) = "Source"
        StrColCap(9) = "Curr"
        StrColCap(10) = "PurType"
        StrColCap(11) = "PoType"

        StrColWidth(0) = 0
        StrColWidth(1) = 50
        StrColWidth(2) = 70
        StrColWidth(3) = 70
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 50
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' The open-order filter is added to StrCond, so it lands at the same spot in the WHERE
        ' clause as the caller's condition. Passing False includes closed orders.
        If blnPoClose = True Then
            StrCond = StrCond & " and H.PoClose='N'"
        End If
        ' Yarn_Po_Id is aliased Pono and Yarn_Pono is aliased PurNo. tblparameters P has no join
        ' condition, so each row repeats once per parameters row and Distinct folds the copies
        ' back. An empty tblparameters returns no rows at all.
        HelpQry = " Select Distinct H.Yarn_Po_Id as Pono,H.Yarn_Pono as PurNO, Convert(Varchar(10), H.Yarn_PoDate, 103) as PoDt,   " & _
                  " Convert( Varchar(10), H.Yarn_DelDate, 103) as DelDt, H.Vendor_Id, G.AccName,  " & _
                  " H.Company_Id, C.Company, H.Source, H.Currc as Curr,  " & _
                  " H.PurType_O_G as PurType, H.PoType_R_A as PoType " & _
                  "From tblYarnPurchaseHdr H,  tblYarnPurchaseDtl D,tblCompanyMst C, tblGenMst G , tblparameters P Where " & _
                  "H.Yarn_Po_Id=D.Yarn_Po_Id And  " & _
                  " H.Company_Id = C.CompanyId And G.AccId = H.Vendor_Id  " & StrCond & " " & _
                  "Order by H.Yarn_Po_Id Desc "
        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "Yarn PoNo Help", 1, Trim(DefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()
        Try
            With Yarn_DistinctPONO_Help
                ' There is no Else branch, so when nothing is picked the function assigns no
                ' fields and leaves Ret unset.
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    .PurNo = Trim(HelpDT.Rows(0)("PurNo"))
                    ' .PONO receives column 0, which is the purchase-order ID. The printed order
                    ' number goes to .PurNo.
                    .PONO = Val(HelpDT.Rows(0)(0))
                    .PoDt = Trim(HelpDT.Rows(0)("PoDt"))
                    .DelDt = Trim(HelpDT.Rows(0)("DelDt"))
                    .Vendor = Trim(HelpDT.Rows(0)("AccName"))
                    .vendorId = Val(HelpDT.Rows(0)("Vendor_Id"))
                    .Company = Trim(HelpDT.Rows(0)("Company"))
                    .CompanyId = Val(HelpDT.Rows(0)("Company_Id"))
                    .PoType = Trim(HelpDT.Rows(0)("PoType").ToString)
                    .PurType = Trim(HelpDT.Rows(0)("PurType").ToString)
                    .Source = Trim(HelpDT.Rows(0)("Source").ToString)
                    .Curr = Trim(HelpDT.Rows(0)("Curr").ToString)
                End If
            End With
        Catch ex As Exception
            Yarn_DistinctPONO_Help.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists yarn goods receipts with their purchase order and vendor name. Joining receipt detail
    ''' rows means only receipts with detail are shown, and Distinct collapses the repeats.
    ''' Yarn_Dc_Date and Yarn_PoDate are not converted with style 103.
    ''' </summary>
    Public Function Yarn_GrNoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As Yarn_GrNoType
        ' Ten slots are allocated and indexes 0 to 8 are used. Index 9 stays Nothing.
        ReDim StrColName(9), StrColCap(9), StrColWidth(9)
        StrColName(0) = "Yarn_Gr_Id"
        StrColName(1) = "Yarn_Gr_No"
        StrColName(2) = "Yarn_Gr_Date"
        StrColName(3) = "Yarn_Dc_No"
        StrColName(4) = "Yarn_Dc_Date"
        StrColName(5) = "Yarn_Pono"
        StrColName(6) = "Yarn_PoDate"
        StrColName(7) = "AccName"
        StrColName(8) = "Vendor_Id"
        StrColCap(0) = "GR ID"
        StrColCap(1) = "GR No"
        StrColCap(2) = "GR Date"
        StrColCap(3) = "DC No"
        StrColCap(4) = "DC Date"
        StrColCap(5) = "PoNo"
        StrColCap(6) = "Po Date"
        StrColCap(7) = "Vendor"
        StrColCap(8) = "Factory ID"
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 200
        StrColWidth(8) = 0

        HelpQry = " Select Distinct H.Yarn_Gr_Id,H.Yarn_Gr_No,Convert(varchar(10),H.Yarn_Gr_Date,103) as Yarn_Gr_Date, " & _
                  " H.Yarn_Dc_No,H.Yarn_Dc_Date,PH.Yarn_Pono,PH.Yarn_PoDate,G.AccName,PH.Vendor_Id " & _
                  " From tblYarnPurchaseHdr PH,tblYarnReceiptHdr H ,tblGenMst G,tblYarnReceiptDtl D " & _
                  " Where 1=1 " & _
                  " And PH.Yarn_Po_Id = H.Yarn_Po_Id And" & _
                  " PH.Vendor_Id = G.AccId And " & _
                  " H.Yarn_Gr_Id=D.Yarn_Gr_Id " & _
                   StrCond & _
                  " ORDER BY H.Yarn_Gr_Id DESC "
        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "GR No Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            With Yarn_GrNoHelp
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    ' The GR number is converted with Val while the PO number stays text. So a
                    ' non-numeric GR number becomes 0, but the PO number keeps any letters.
                    .Gr_Id = Val(HelpDT.Rows(0)(0))
                    .Gr_No = Val(HelpDT.Rows(0)(1))
                    .Gr_Date = Trim(HelpDT.Rows(0)(2))
                    .Dc_No = Trim(HelpDT.Rows(0)(3).ToString)
                    ' The DC date and PO date are raw date values here. Trim turns them into text
                    ' using the current culture's format, not dd/mm/yyyy.
                    .Dc_Date = Trim(HelpDT.Rows(0)(4))
                    .Pono = Trim(HelpDT.Rows(0)(5))
                    .PoDate = Trim(HelpDT.Rows(0)(6))
                    .AccName = Trim(HelpDT.Rows(0)(7))
                    .VendorId = Val(HelpDT.Rows(0)(8))
                Else
                    .Ret = False
                End If
            End With
        Catch ex As Exception
            Yarn_GrNoHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists yarn quality-check headers together with the goods receipt each one refers to, newest
    ''' QC ID first.
    ''' </summary>
    Public Function Yarn_QCPassNo_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As Yarn_QCPassType
        ReDim StrColName(8), StrColCap(8), StrColWidth(8)
        StrColName(0) = "Yarn_QC_Id"
        StrColName(1) = "Yarn_QC_No"
        StrColName(2) = "Yarn_QC_Date"
        StrColName(3) = "Yarn_Gr_Id"
        StrColName(4) = "Yarn_Gr_No"
        StrColName(5) = "Yarn_Gr_Date"
        StrColName(6) = "Yarn_Dc_No"
        StrColName(7) = "Yarn_Dc_Date"
        StrColCap(0) = "QC ID"
        StrColCap(1) = "QC No"
        StrColCap(2) = "QC Date"
        StrColCap(3) = "GR ID"
        StrColCap(4) = "GR No"
        StrColCap(5) = "GR Date"
        StrColCap(6) = "DC NO"
        StrColCap(7) = "DC Date"
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80

        HelpQry = " Select H.Yarn_QC_Id,H.Yarn_QC_No,Convert(varchar(10),Yarn_QC_Date,103) as Yarn_QC_Date,H.Yarn_Gr_Id,GH.Yarn_Gr_No," & _
                "Convert(varchar(10),GH.Yarn_Gr_Date,103) as Yarn_Gr_Date, " & _
                " GH.Yarn_Dc_No,Convert(varchar(10),GH.Yarn_Dc_Date,103) as Yarn_Dc_Date From tblYarnQualityHdr H,tblYarnReceiptHdr GH  " & _
                " Where 1=1 " & _
                " And H.Yarn_Gr_Id = GH.Yarn_Gr_Id  " & StrCond & _
                " Order by H.Yarn_QC_Id Desc "
        Dim Frm As New frmHelp
        ' The title string is passed with its leading and trailing spaces as written.
        If Frm.PopulateControls(1, " QC NO Help ", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            With Yarn_QCPassNo_Help
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    ' QC and GR IDs and numbers go through Val. Only the DC number uses ToString,
                    ' so a null there becomes empty text. A null date among columns 2, 5 and 7
                    ' throws and ends with Ret = False.
                    .Yarn_QC_Id = Val(HelpDT.Rows(0)(0))
                    .Yarn_QC_No = Val(HelpDT.Rows(0)(1))
                    .Yarn_QC_Date = Trim(HelpDT.Rows(0)(2))
                    .Yarn_Gr_Id = Val(HelpDT.Rows(0)(3))
                    .Yarn_Gr_No = Val(HelpDT.Rows(0)(4))
                    .Yarn_Gr_Date = Trim(HelpDT.Rows(0)(5))
                    .Yarn_Dc_No = Trim(HelpDT.Rows(0)(6).ToString)
                    .Yarn_Dc_Date = Trim(HelpDT.Rows(0)(7))
                Else
                    .Ret = False
                End If
            End With
        Catch ex As Exception
            ' As in the other lookups, an error clears Ret but leaves any fields already copied.
            ' Callers must rely on Ret alone.
            Yarn_QCPassNo_Help.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
