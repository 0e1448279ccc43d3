' Each function here is a lookup for one kind of record: costing, pre-costing, pre-costing
' amendment, IPO number or commercial cost. It fills the shared arrays StrColName, StrColCap and
' StrColWidth and builds the shared SQL string HelpQry. It then creates frmHelp, calls
' PopulateControls and shows the dialog modally. After the form is disposed, it copies the first
' row of the shared HelpDT table into the structure it returns. The shared fields must be set
' before PopulateControls is called, and HelpDT is read only after the dialog closes.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' StrCond is pasted into the SQL after "Where 1=1", so it must be empty or begin with " And".
    ''' When HelpDT has no rows, no field of the result is assigned.
    ''' </summary>
    Public Function CostingHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ' ReDim without Preserve clears whatever an earlier help call left in these arrays. It
        ' sizes them to indices 0 to 15, and index 15 gets no value below.
        ReDim StrColName(15), StrColCap(15), StrColWidth(15)
        StrColName(0) = "CostsNo" : StrColName(1) = "CostNo" : StrColName(2) = "CostDt" : StrColName(3) = "Buyer" : StrColName(4) = "Style" : StrColName(5) = "Garment" : StrColName(6) = "EnqRef" : StrColName(7) = "ArrivedPrice" : StrColName(8) = "OrderNo" : StrColName(9) = "Company" : StrColName(10) = "CompanyId" : StrColName(11) = "BuyerID" : StrColName(12) = "ExRate" : StrColName(13) = "Amended" : StrColName(14) = "AppFlag"
        StrColCap(0) = "CostNo" : StrColCap(1) = "CostNo" : StrColCap(2) = "CostDt" : StrColCap(3) = "Buyer" : StrColCap(4) = "Style" : StrColCap(5) = "Garment" : StrColCap(6) = "Reference" : StrColCap(7) = "FOB" : StrColCap(8) = "OrderNo" : StrColCap(9) = "Company" : StrColCap(10) = "CompanyId" : StrColCap(11) = "BuyerID" : StrColCap(12) = "ExRate" : StrColCap(13) = "Amended" : StrColCap(14) = "Approval"
        ' Zero widths go to columns that are only carried into the returned structure, such as
        ' CostNo, CompanyId, BuyerID, ExRate and Amended.
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 100
        ' A nonzero InStr position counts as True. For StrCond " And BuyerId=5" the match is at
        ' position 6, so the Buyer column gets width 0 because the condition already fixes the
        ' buyer.
        If InStr(LCase(StrCond), LCase("Buyerid")) Then StrColWidth(3) = 0 Else StrColWidth(3) = 100
        StrColWidth(4) = 100 : StrColWidth(5) = 80 : StrColWidth(6) = 80 : StrColWidth(7) = 80 : StrColWidth(8) = 50
        ' Same rule for the company: a condition that already names CompanyId gives the Company
        ' column width 0.
        If InStr(LCase(StrCond), LCase("CompanyId")) Then StrColWidth(9) = 0 Else StrColWidth(9) = 80
        StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 50

        ' Convert style 103 returns CostDt as dd/mm/yyyy text, not a date. The CASE gives 'YES'
        ' only for AppFlag 'Y'; any other value, NULL included, shows as 'No'.
        HelpQry = " Select CostsNo,CostNo,Convert(Varchar(10),CostDt,103) as CostDt,Buyer,Style, " & _
                 " Garment,EnqRef,ArrivedPrice,OrderNo,Company,CompanyId,BuyerID,ExRate,Amended, " & _
                 " Case " & _
                 " When AppFlag ='Y'then " & _
                 " 'YES' " & _
                 " Else " & _
                 " 'No' " & _
                 " End " & _
                 " as Approval From CostHdr "
        ' "Where 1=1" lets every later fragment start with " And" whether or not StrCond is empty.
        HelpQry += " Where 1=1 " & StrCond

        If blnChkBuyerLog Then
            ' strBuyerIds follows "in" with no added parentheses, so it must already hold a
            ' bracketed list such as "(3,7)".
            HelpQry += " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                ' The per-user filter is added only when buyer-log checking is requested and the
                ' user also has blnBuyerlog set.
                HelpQry += " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        HelpQry += " Order by Costno desc"

        Dim frmHlp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True, and the form is disposed in
        ' both cases.
        If frmHlp.PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) Then frmHlp.ShowDialog()
        frmHlp.Dispose()
        Try
            ' Only row 0 is read, even if HelpDT holds more rows.
            If HelpDT.Rows.Count <> 0 Then
                CostingHelp.Ret = True
                ' Val returns 0 for text it cannot read, while CInt and CDbl raise on DBNull. Such
                ' an error ends the copy and goes to the Catch.
                CostingHelp.CostsNo = Val(HelpDT.Rows(0)("CostsNo"))
                CostingHelp.CostNo = CInt(HelpDT.Rows(0)("CostNo"))
                CostingHelp.CostDt = HelpDT.Rows(0)("CostDt")
                CostingHelp.Buyer = HelpDT.Rows(0)("Buyer")
                ' Appending "" turns a DBNull value into an empty string. Buyer and Company are
                ' assigned without it.
                CostingHelp.Style = HelpDT.Rows(0)("Style") & ""
                CostingHelp.Garment = HelpDT.Rows(0)("Garment") & ""
                CostingHelp.Reference = HelpDT.Rows(0)("EnqRef") & ""
                CostingHelp.Fob = CDbl(HelpDT.Rows(0)("ArrivedPrice"))
                CostingHelp.OrderNo = HelpDT.Rows(0)("OrderNo") & ""
                CostingHelp.Company = HelpDT.Rows(0)("Company")
                CostingHelp.CompanyId = CInt(HelpDT.Rows(0)("CompanyId"))
                CostingHelp.BuyerId = Val(HelpDT.Rows(0)("BuyerID"))
                CostingHelp.ExRate = Val(HelpDT.Rows(0)("ExRate"))
                CostingHelp.Amended = Trim(CStr(HelpDT.Rows(0)("Amended")))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing line keep their values, and Ret is set to False.
            ' The full exception text is shown to the user.
            CostingHelp.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
    End Function
    ''' <summary>
    ''' This works like CostingHelp but reads preCostHdr. It adds JWPNo, OurRefNo, the factory price
    ''' and ImageId, and its per-user filter uses Merch_UserId.
    ''' </summary>
    Public Function preCostingHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ' Indices 0 to 13 are all filled below, one per selected column.
        ReDim StrColName(13), StrColCap(13), StrColWidth(13)
        StrColName(0) = "CostsNo" : StrColName(1) = "CostNo" : StrColName(2) = "CostDt" : StrColName(3) = "JWPNo" : StrColName(4) = "OurRefNo" : StrColName(5) = "Buyer" : StrColName(6) = "Style" : StrColName(7) = "Garment" : StrColName(8) = "OrderNo" : StrColName(9) = "BuyerID" : StrColName(10) = "Amended" : StrColName(11) = "AppFlag" : StrColName(12) = "ArrivedPrice_Factory" : StrColName(13) = "ImageId"
        StrColCap(0) = "CostNo" : StrColCap(1) = "CostNo" : StrColCap(2) = "CostDt" : StrColCap(3) = "JWPNo" : StrColCap(4) = "OurRef.No" : StrColCap(5) = "Buyer" : StrColCap(6) = "Style" : StrColCap(7) = "Garment" : StrColCap(8) = "OrderNo" : StrColCap(9) = "BuyerID" : StrColCap(10) = "Amended" : StrColCap(11) = "Approval" : StrColCap(12) = "CostRate" : StrColCap(13) = "ImageId"
        StrColWidth(0) = 80 : StrColWidth(1) = 0 : StrColWidth(2) = 80 : StrColWidth(3) = 80 : StrColWidth(4) = 100
        If InStr(LCase(StrCond), LCase("Buyerid")) Then StrColWidth(5) = 0 Else StrColWidth(5) = 100
        StrColWidth(6) = 100 : StrColWidth(7) = 80 : StrColWidth(8) = 80 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 70
        StrColWidth(12) = 80 : StrColWidth(13) = 0

        ' Here the CASE result is aliased AppFlag, so the column name in StrColName(11) matches
        ' the query.
        HelpQry = " Select CostsNo,CostNo,Convert(Varchar(10),CostDt,103) as CostDt,JWPNo,OurRefNo,Buyer,Style, " & _
                 " Garment,OrderNo,BuyerID,Amended, " & _
                 " Case " & _
                 " When AppFlag ='Y'then " & _
                 " 'YES' " & _
                 " Else " & _
                 " 'No' " & _
                 " End " & _
                 " as AppFlag,ArrivedPrice_Factory,ImageId From preCostHdr Where 1=1 "
        ' The Len check skips appending when no condition was passed.
        If Len(StrCond) > 0 Then HelpQry += StrCond

        If blnChkBuyerLog Then
            HelpQry += " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                HelpQry += " And Merch_UserId =" & Val(gblUserDet.intUserId)
            End If
        End If


        ' Rows are sorted newest first by CostsNo, not CostNo as in CostingHelp.
        HelpQry += " Order by Costsno desc"

        Dim frmHlp As New frmHelp
        If frmHlp.PopulateControls(0, "PreCosting Help", 1, Trim(strDefText), True) Then frmHlp.ShowDialog()
        frmHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                preCostingHelp.Ret = True
                preCostingHelp.CostsNo = Val(HelpDT.Rows(0)("CostsNo"))
                preCostingHelp.CostNo = CInt(HelpDT.Rows(0)("CostNo"))
                preCostingHelp.CostDt = HelpDT.Rows(0)("CostDt")
                ' DataRow lookup by name finds "JWPNo" despite the different case, because
                ' DataTable column names match case-insensitively when there is no exact match.
                preCostingHelp.JWPNO = HelpDT.Rows(0)("JWPNO") & ""
                preCostingHelp.Buyer = HelpDT.Rows(0)("Buyer")
                preCostingHelp.Style = HelpDT.Rows(0)("Style") & ""
                preCostingHelp.Garment = HelpDT.Rows(0)("Garment") & ""
                preCostingHelp.OrderNo = HelpDT.Rows(0)("OrderNo") & ""
                preCostingHelp.BuyerId = Val(HelpDT.Rows(0)("BuyerID"))
                preCostingHelp.Amended = Trim(CStr(HelpDT.Rows(0)("Amended")))
                ' Approval receives the display text 'YES' or 'No' produced by the CASE, not the
                ' raw flag.
                preCostingHelp.Approval = Trim(CStr(HelpDT.Rows(0)("AppFlag")))
                ' Position 12 in the SELECT list is ArrivedPrice_Factory, counting from CostsNo at
                ' 0.
                preCostingHelp.CostRate = Val(HelpDT.Rows(0)(12))
                preCostingHelp.ImageId = Val(HelpDT.Rows(0)("ImageId"))
                preCostingHelp.OurRefno = Trim(CStr(HelpDT.Rows(0)("OurRefNo") & ""))
            End If
        Catch ex As Exception
            preCostingHelp.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Pre Costing Help")
        End Try
    End Function

    ''' <summary>
    ''' This works like preCostingHelp but reads preCostAmendHdr. It adds AmendNo and AmendDt, and
    ''' it uses the same "PreCosting Help" title.
    ''' </summary>
    Public Function preCostingAmendHelp(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As Costtype
        ' Names fill indices 0 to 13, and widths fill only 0 to 12. Indices 13 and 14 of
        ' StrColWidth and index 14 of the other arrays get no value here.
        ReDim StrColName(14), StrColCap(14), StrColWidth(14)
        StrColName(0) = "AmendNo" : StrColName(1) = "AmendDt" : StrColName(2) = "CostsNo" : StrColName(3) = "CostNo" : StrColName(4) = "CostDt" : StrColName(5) = "Buyer" : StrColName(6) = "Style" : StrColName(7) = "Garment" : StrColName(8) = "OrderNo" : StrColName(9) = "BuyerID" : StrColName(10) = "Amended" : StrColName(11) = "AppFlag" : StrColName(12) = "ArrivedPrice_Buyer" : StrColName(13) = "ImageId"
        StrColCap(0) = "AmendNo" : StrColCap(1) = "AmendDt" : StrColCap(2) = "CostNo" : StrColCap(3) = "CostNo" : StrColCap(4) = "CostDt" : StrColCap(5) = "Buyer" : StrColCap(6) = "Style" : StrColCap(7) = "Garment" : StrColCap(8) = "OrderNo" : StrColCap(9) = "BuyerID" : StrColCap(10) = "Amended" : StrColCap(11) = "Approval" : StrColCap(12) = "CostRate" : StrColCap(13) = "ImageId"
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 100 : StrColWidth(3) = 0 : StrColWidth(4) = 100
        If InStr(LCase(StrCond), LCase("Buyerid")) Then StrColWidth(5) = 0 Else StrColWidth(5) = 100
        StrColWidth(6) = 100 : StrColWidth(7) = 80 : StrColWidth(8) = 80 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 30
        StrColWidth(12) = 80

        ' Both AmendDt and CostDt come back as dd/mm/yyyy text. Because AmendNo and AmendDt come
        ' first, the later columns are shifted by two compared with preCostingHelp.
        HelpQry = " Select AmendNo,Convert(Varchar(10),Amenddt,103) as AmendDt,CostsNo,CostNo,Convert(Varchar(10),CostDt,103) as CostDt,Buyer,Style, " & _
                 " Garment,OrderNo,BuyerID,Amended, " & _
                 " Case " & _
                 " When AppFlag ='Y'then " & _
                 " 'YES' " & _
                 " Else " & _
                 " 'No' " & _
                 " End " & _
                 " as AppFlag,ArrivedPrice_Buyer,ImageId From preCostAmendHdr Where 1=1 "

        If Len(StrCond) > 0 Then HelpQry += StrCond
        If blnChkBuyerLog Then
            HelpQry += " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                HelpQry += " And Merch_UserId =" & Val(gblUserDet.intUserId)
            End If
        End If
        HelpQry += " Order by Costsno desc"

        Dim frmHlp As New frmHelp
        If frmHlp.PopulateControls(0, "PreCosting Help", 1, Trim(strDefText), True) Then frmHlp.ShowDialog()
        frmHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                preCostingAmendHelp.Ret = True
                preCostingAmendHelp.CostsNo = Val(HelpDT.Rows(0)("CostsNo"))
                preCostingAmendHelp.CostNo = CInt(HelpDT.Rows(0)("CostNo"))
                preCostingAmendHelp.CostDt = HelpDT.Rows(0)("CostDt")
                preCostingAmendHelp.Buyer = HelpDT.Rows(0)("Buyer")
                preCostingAmendHelp.Style = HelpDT.Rows(0)("Style") & ""
                preCostingAmendHelp.Garment = HelpDT.Rows(0)("Garment") & ""
                preCostingAmendHelp.OrderNo = HelpDT.Rows(0)("OrderNo") & ""
                preCostingAmendHelp.BuyerId = Val(HelpDT.Rows(0)("BuyerID"))
                preCostingAmendHelp.Amended = Trim(CStr(HelpDT.Rows(0)("Amended")))
                preCostingAmendHelp.Approval = Trim(CStr(HelpDT.Rows(0)("AppFlag")))
                ' Position 12 here is ArrivedPrice_Buyer: AmendNo 0, AmendDt 1, CostsNo 2 and so
                ' on up to AppFlag 11.
                preCostingAmendHelp.CostRate = Val(HelpDT.Rows(0)(12))
                preCostingAmendHelp.ImageId = Val(HelpDT.Rows(0)("ImageId"))
                ' CInt raises on a NULL AmendNo, which sends control to the Catch with Ret False.
                preCostingAmendHelp.AmendNo = CInt(HelpDT.Rows(0)("AmendNo"))
                preCostingAmendHelp.AmendDt = HelpDT.Rows(0)("AmendDt")
            End If
        Catch ex As Exception
            preCostingAmendHelp.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Pre Costing Help")
        End Try
   End Function


    ''' <summary>
    ''' It lists distinct IPO numbers for open order lines that have a fabric spec (Type 0) or a
    ''' trim spec (any other Type). strIPONO is a comma list of SPNO values to leave out.
    ''' </summary>
    Public Function DistIPO(Optional ByVal strDefText As String = "", Optional ByVal strIPONO As String = "", Optional ByVal StrCond As String = "", Optional ByVal strKar As String = "", Optional ByVal [Type] As Integer = 0, Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO

        ReDim StrColName(5), StrColCap(5), StrColWidth(5)
        StrColName(0) = "H.Ipono" : StrColName(1) = "Buyer" : StrColName(2) = "BuyId" : StrColName(3) = "Company" : StrColName(4) = "CompId" : StrColName(5) = "IPODt"
        StrColCap(0) = "IPO No" : StrColCap(1) = "Buyer" : StrColCap(2) = "BuyerID" : StrColCap(3) = "Company" : StrColCap(4) = "CompanyID" : StrColCap(5) = "IPODt"
        StrColWidth(0) = 50
        ' InStr with CompareMethod.Text already ignores case, so the LCase is redundant but
        ' harmless.
        If InStr(LCase(StrCond), "buyerid", CompareMethod.Text) > 0 Then StrColWidth(1) = 0 Else StrColWidth(1) = 150
        StrColWidth(2) = 0
        If InStr(LCase(StrCond), "companyid", CompareMethod.Text) > 0 Then StrColWidth(3) = 0 Else StrColWidth(3) = 150
        StrColWidth(4) = 0 : StrColWidth(5) = 0
        ' The exclusion is added to StrCond before either query is built, so it applies to S in
        ' both branches. For "12,15" it appends " And S.SPNO Not in (12,15)".
        If Trim(strIPONO) <> "" Then StrCond += " And S.SPNO Not in (" & Trim(strIPONO) & ")"

        If blnChkBuyerLog = True Then
            ' Unlike the costing lookups, the buyer and user filters are added to StrCond with the
            ' table aliases B and H of the joins below.
            StrCond = StrCond & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                StrCond = StrCond & " And H.UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        ' Both queries keep only order lines with Closed='N' and Cancelled='N'. Distinct collapses
        ' the many spec rows of one IPO into a single line per IPO, buyer, company and date.
        If [Type] = 0 Then
            HelpQry = " Select Distinct H.IPONO as IPONO,Buyer,B.BuyerID as BuyId, Company,C.CompanyID as CompId,Convert(varchar(10),H.IPODT,103) as IPODT " & _
             " From tblOrderDtl Q,tblBuyerMst B,tblCompanyMst C,tblOrderHdr H, " & _
             " tblFabSpec S" & _
             " Where  Q.Closed='N' and Q.Cancelled='N' and Q.OrderID=S.ORderID And B.BuyerId=Q.BuyerID" & _
             " And Q.CompanyID=C.CompanyID And H.IPONO=Q.IPONO " & StrCond & " Order by H.IPONO desc "
        Else
            ' The trim branch also joins tblTrimMst on TrimId, so a trim spec whose TrimId has no
            ' master row drops out.
            HelpQry = " Select Distinct H.IPONO as IPONO,Buyer,B.BuyerID as BuyId,Company,C.CompanyID as CompId,Convert(varchar(10),H.IPODT,103) as IPODT  " & _
             " From tblOrderDtl Q,tblBuyerMst B,tblCompanyMst C,tblOrderHdr H,tblTrimMst as M, " & _
             " tblTrimSpec S Where S.TrimId=M.TrimId and Q.Closed='N' and Q.Cancelled='N' and Q.OrderID=S.ORderID And B.BuyerId=Q.BuyerID" & _
             " And Q.CompanyID=C.CompanyID And H.IPONO=Q.IPONO " & StrCond & " Order by H.IPONO desc "
        End If
        Dim frmHlp As New frmHelp
        ' The log label is visible only for buyer-logged lookups. Its text changes only when the
        ' per-user filter is also active.
        If blnChkBuyerLog = True Then
            frmHlp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                frmHlp.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            frmHlp.lblLog.Visible = False
        End If
        If frmHlp.PopulateControls(0, "IPONO Help", 1, Trim(strDefText), True) Then frmHlp.ShowDialog()
        frmHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                DistIPO.Ret = True
                ' Column 0 is read by position and holds IPONO, and Val gives 0 for an unreadable
                ' value.
                DistIPO.Ipono = Val(HelpDT.Rows(0)(0))
                DistIPO.Buyer = Trim(CStr(HelpDT.Rows(0)("Buyer")))
                DistIPO.BuyerID = Val(HelpDT.Rows(0)("BuyID"))
                DistIPO.Company = Trim(CStr(HelpDT.Rows(0)("Company")))
                DistIPO.CompanyID = Val(HelpDT.Rows(0)("CompID"))
                ' IPODt is returned as the dd/mm/yyyy text built by Convert style 103.
                DistIPO.IPODt = Trim(CStr(HelpDT.Rows(0)("IPODT")))

            End If
        Catch ex As Exception
            ' On failure the error is only shown. Ret keeps whatever was assigned before the
            ' failing line.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
    End Function
    ''' <summary>
    ''' It reads tblCommCostHdr joined to tblGarmentMst, with no buyer-log option. The cost number,
    ''' date, style, garment and FOB rate are returned in a Costtype.
    ''' </summary>
    Public Function CommercialCost(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As Costtype
        ReDim StrColName(6), StrColCap(6), StrColWidth(6)
        StrColName(0) = "CommNo" : StrColName(1) = "CommDt" : StrColName(2) = "OrderNo" : StrColName(3) = "Style" : StrColName(4) = "ArtNo" : StrColName(5) = "Fob" : StrColName(6) = "Garment"
        StrColCap(0) = "Cost No" : StrColCap(1) = "Cost Date" : StrColCap(2) = "Order No" : StrColCap(3) = "Style" : StrColCap(4) = "Article No" : StrColCap(5) = "Fob Rate" : StrColCap(6) = "Garment"
        StrColWidth(0) = 50 : StrColWidth(1) = 80 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 80 : StrColWidth(5) = 80 : StrColWidth(6) = 80
        ' The Where clause already holds the garment join, so StrCond must begin with " And".
        HelpQry = " Select CommNo,Convert(Varchar(10),CommDt,103) as CommDt, OrderNo, Style, ArtNo, " & _
                 " FOB, G.Garment From tblCommCostHdr C, tblGarmentMst G Where C.GarmentId = G.GarmentId "
        HelpQry += StrCond & " Order by CommNo Desc "

        Dim frmHlp As New frmHelp
        If frmHlp.PopulateControls(0, "Costing Help", 1, Trim(strDefText), True) Then frmHlp.ShowDialog()
        frmHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                CommercialCost.Ret = True
                CommercialCost.CostNo = Val(HelpDT.Rows(0)("CommNo"))
                ' CommDt arrives as dd/mm/yyyy text from Convert style 103 and is trimmed before
                ' being stored.
                CommercialCost.CostDt = Trim(HelpDT.Rows(0)("CommDt"))
                CommercialCost.Style = Trim(HelpDT.Rows(0)("Style") & "")
                CommercialCost.Garment = Trim(HelpDT.Rows(0)("Garment") & "")
                ' CDbl raises on a NULL FOB, and the Catch then sets Ret to False.
                CommercialCost.Fob = CDbl(HelpDT.Rows(0)("Fob"))
            End If
        Catch ex As Exception
            CommercialCost.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Costing Help")
        End Try
    End Function
End Class
End Namespace
