' Lets the user pick a booked order (IPO) or a work order from a lookup grid and returns the
' chosen row as a structure. Each function fills the shared StrColName, StrColCap and StrColWidth
' arrays and the shared HelpQry text. It then builds a frmHelp, calls PopulateControls, and shows
' the dialog only when that call returns True. The column arrays and the query are never passed to
' the form, so they must be set before PopulateControls is called. After the form is disposed, the
' result is read from the shared HelpDT, whose first row is copied field by field into the return
' value with Ret set True.
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns orders that still have quantity left to endorse, along with their ordered and
    ''' endorsed totals. StrCond is pasted straight into the WHERE clause after the season join, so
    ''' a caller's condition has to start with " And ". Ret is set True only when HelpDT has a row;
    ''' otherwise nothing is assigned to the result.
    ''' </summary>
    Public Function EndorsIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO

        ' Index i of the three arrays describes the same grid column. A width of 0 gives Orderid
        ' no display width, but its value is still read back below.
        ReDim StrColName(8), StrColCap(8), StrColWidth(8)
        StrColName(0) = "Orderid" : StrColCap(0) = "Orderid" : StrColWidth(0) = 0
        StrColName(1) = "Ipono" : StrColCap(1) = "IpoNO" : StrColWidth(1) = 60
        StrColName(2) = "Orderno" : StrColCap(2) = "Orderno" : StrColWidth(2) = 60
        StrColName(3) = "Style" : StrColCap(3) = "Style" : StrColWidth(3) = 80
        StrColName(4) = "ArtNo" : StrColCap(4) = "Article. No" : StrColWidth(4) = 80
        StrColName(5) = "Garment" : StrColCap(5) = "Garment" : StrColWidth(5) = 80
        StrColName(6) = "Season" : StrColCap(6) = "Season" : StrColWidth(6) = 80
        StrColName(7) = "OrdQty" : StrColCap(7) = "Order Qty" : StrColWidth(7) = 80
        StrColName(8) = "EndQty" : StrColCap(8) = "Endorsed Qty" : StrColWidth(8) = 80
        ' The buyer restriction is appended to StrCond, so it lands in the WHERE clause ahead of
        ' GROUP BY. strBuyerIds follows "in" directly, so it must already be a parenthesized SQL
        ' list. The user restriction is added only when blnBuyerlog is set.
        If blnChkBuyerLog = True Then
            StrCond = StrCond & " And D.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then StrCond = StrCond & " And UserId =" & Val(gblUserDet.intUserId)
        End If
        ' The sums run per order across its tblAssortDtl rows. HAVING keeps an order only while
        ' the ordered quantity exceeds the endorsed quantity: 500 ordered and 300 endorsed leaves
        ' 200, so the order is listed, while 500 and 500 gives 0 and it is dropped. Style and
        ' ArtNo go through isnull, so a missing value arrives as an empty string instead of
        ' DBNull.
        HelpQry = "select D.Orderid,D.Ipono,D.Orderno,isnull(D.Style,'') as Style,isnull(D.ArtNo,'') as ArtNo," & _
            "GM.Garment,Sm.Season,Sum(Ad.Qty) as OrdQty,Sum(Ad.DocQty) as EndQty " & _
            "from QryBookedOrders as d,tblAssortDtl as AD, " & _
            " tblGarmentMst as GM,tblSeasonMst as Sm  " & _
            "where D.Orderid = Ad.orderid And D.GarmentId = GM.GarmentId  " & _
            "And D.SeasonId = Sm.SeasonId " & StrCond & _
            " group by D.Ipono,D.Orderid,D.Orderno,D.Style,D.ArtNo,GM.Garment,Sm.Season " & _
            " Having Sum(Ad.Qty)-Sum(Ad.DocQty)>0 " & _
            " Order by D.Orderid desc "
        Dim FGen As frmHelp, ret1 As Boolean
        FGen = New frmHelp
        ' lblLog is shown only when the buyer filter is in force, and its text changes only when
        ' the user filter was also added.
        If blnChkBuyerLog = True Then
            FGen.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then FGen.lblLog.Text = "Buyer+User Loged Help"
        Else
            FGen.lblLog.Visible = False
        End If
        ret1 = FGen.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True)
        If ret1 = True Then FGen.ShowDialog()
        FGen.Dispose()
        Try
            ' DataRow lookup by name falls back to a case-insensitive match, which is why "Artno"
            ' finds the ArtNo column. If any field fails to convert, the full exception text is
            ' shown and the fields assigned so far stay in place, with Ret not set.
            If HelpDT.Rows.Count <> 0 Then
                EndorsIPOHelp.Orderid = HelpDT.Rows(0)("Orderid")
                EndorsIPOHelp.Ipono = HelpDT.Rows(0)("Ipono")
                EndorsIPOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                EndorsIPOHelp.Style = HelpDT.Rows(0)("Style")
                EndorsIPOHelp.Article = HelpDT.Rows(0)("Artno")
                EndorsIPOHelp.Garment = HelpDT.Rows(0)("Garment")
                EndorsIPOHelp.Season = HelpDT.Rows(0)("Season")
                EndorsIPOHelp.Qty = HelpDT.Rows(0)("OrdQty")
                EndorsIPOHelp.DocQty = HelpDT.Rows(0)("EndQty")
                EndorsIPOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Lists orders that have fabric purchase lines on a spec tied to the order, restricted to
    ''' purchases of POType 'G'. DISTINCT is needed because the header, detail and spec join repeats
    ''' an order once per matching purchase line. StrCond sits between the joins and the POType
    ''' test, so it must begin with " And ".
    ''' </summary>
    Public Function GreyIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO

        ReDim StrColName(10), StrColCap(10), StrColWidth(10)
        StrColName(0) = "Orderid" : StrColCap(0) = "Orderid" : StrColWidth(0) = 0
        StrColName(1) = "Ipono" : StrColCap(1) = "IpoNO" : StrColWidth(1) = 60
        StrColName(2) = "Orderno" : StrColCap(2) = "Orderno" : StrColWidth(2) = 60
        StrColName(3) = "Style" : StrColCap(3) = "Style" : StrColWidth(3) = 80
        StrColName(4) = "ArtNo" : StrColCap(4) = "Article. No" : StrColWidth(4) = 80
        StrColName(5) = "Company" : StrColCap(5) = "Company" : StrColWidth(5) = 80
        StrColName(6) = "CompanyID" : StrColCap(6) = "CompanyID" : StrColWidth(6) = 0
        StrColName(7) = "Buyer" : StrColCap(7) = "Buyer" : StrColWidth(7) = 80
        StrColName(8) = "BuyerID" : StrColCap(8) = "BuyerID" : StrColWidth(8) = 0
        StrColName(9) = "Country" : StrColCap(9) = "Country" : StrColWidth(9) = 100
        StrColName(10) = "CountryID" : StrColCap(10) = "CountryID" : StrColWidth(10) = 0
        HelpQry = " Select Distinct O.Orderid,Ipono,Orderno,Style,ArtNo, " & _
            " Company,O.CompanyId, Buyer, BuyerId, Country, CountryID  " & _
            " From QryBookedOrders O,tblFabPurHdr P,TblFabSpec S,tblFabPurDtl D  " & _
            " Where 1 = 1 And P.PoNo=D.PoNo And s.SpNo=D.SpNo And O.OrderID=S.OrderID " & StrCond & " And POType='G' "
        ' The buyer filter goes after StrCond and the ORDER BY is appended last, so every filter
        ' stays inside the WHERE clause. Unlike EndorsIPOHelp, this function leaves lblLog as the
        ' form sets it.
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And O.BuyerId in " & Trim(gblUserDet.strBuyerIds)
        End If
        HelpQry = HelpQry & " Order by Ipono Desc"
        Dim FGen As frmHelp, ret1 As Boolean
        FGen = New frmHelp
        ret1 = FGen.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True)
        If ret1 = True Then FGen.ShowDialog()
        FGen.Dispose()
        Try
            ' CompanyID, BuyerID and CountryID have width 0 in the grid but are still copied, so
            ' the caller gets the keys along with the names.
            If HelpDT.Rows.Count <> 0 Then
                GreyIPOHelp.Orderid = HelpDT.Rows(0)("Orderid")
                GreyIPOHelp.Ipono = HelpDT.Rows(0)("Ipono")
                GreyIPOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                GreyIPOHelp.Style = HelpDT.Rows(0)("Style")
                GreyIPOHelp.Article = HelpDT.Rows(0)("Artno")
                GreyIPOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                GreyIPOHelp.Company = HelpDT.Rows(0)("Company")
                GreyIPOHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                GreyIPOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                GreyIPOHelp.country = HelpDT.Rows(0)("Country")
                GreyIPOHelp.CountryID = HelpDT.Rows(0)("CountryID")
                GreyIPOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Same lookup as GreyIPOHelp, but over the trim purchase tables with POType 'P'. The purchase
    ''' header joins the detail on PoNo, the detail joins the spec on SpNo, and the spec joins the
    ''' order on OrderID. StrCond comes before the spec and order joins, which still works because
    ''' all terms are ANDed, but it must begin with " And ".
    ''' </summary>
    Public Function TrimGreyIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO

        ReDim StrColName(10), StrColCap(10), StrColWidth(10)
        StrColName(0) = "Orderid" : StrColCap(0) = "Orderid" : StrColWidth(0) = 0
        StrColName(1) = "Ipono" : StrColCap(1) = "IpoNO" : StrColWidth(1) = 60
        StrColName(2) = "Orderno" : StrColCap(2) = "Orderno" : StrColWidth(2) = 60
        StrColName(3) = "Style" : StrColCap(3) = "Style" : StrColWidth(3) = 80
        StrColName(4) = "ArtNo" : StrColCap(4) = "Article. No" : StrColWidth(4) = 80
        StrColName(5) = "Company" : StrColCap(5) = "Company" : StrColWidth(5) = 80
        StrColName(6) = "CompanyID" : StrColCap(6) = "CompanyID" : StrColWidth(6) = 0
        StrColName(7) = "Buyer" : StrColCap(7) = "Buyer" : StrColWidth(7) = 80
        StrColName(8) = "BuyerID" : StrColCap(8) = "BuyerID" : StrColWidth(8) = 0
        StrColName(9) = "Country" : StrColCap(9) = "Country" : StrColWidth(9) = 100
        StrColName(10) = "CountryID" : StrColCap(10) = "CountryID" : StrColWidth(10) = 0
        HelpQry = " Select Distinct O.Orderid,Ipono,Orderno,Style,ArtNo, Company, O.CompanyId," & _
                  " Buyer, BuyerId, Country, CountryID " & _
                  " From QryBookedOrders O,tblTrimPurHdr P,tblTrimPurDtl D,tblTrimSpec s " & _
                  " Where 1 = 1  and P.Pono=d.PONO And POType='P' " & StrCond & _
                  " And S.SpNo=D.SPNo And S.OrderID=O.OrderID "
        ' As in GreyIPOHelp, strBuyerIds must be a parenthesized SQL list, and ORDER BY must be
        ' the last text appended.
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And O.BuyerId in " & Trim(gblUserDet.strBuyerIds)
        End If
        HelpQry = HelpQry & " Order by Ipono Desc"
        Dim FGen As frmHelp, ret1 As Boolean
        FGen = New frmHelp
        ret1 = FGen.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True)
        If ret1 = True Then FGen.ShowDialog()
        FGen.Dispose()
        Try
            ' The field-by-field copy matches GreyIPOHelp; Ret stays unset when no row comes back.
            If HelpDT.Rows.Count <> 0 Then
                TrimGreyIPOHelp.Orderid = HelpDT.Rows(0)("Orderid")
                TrimGreyIPOHelp.Ipono = HelpDT.Rows(0)("Ipono")
                TrimGreyIPOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                TrimGreyIPOHelp.Style = HelpDT.Rows(0)("Style")
                TrimGreyIPOHelp.Article = HelpDT.Rows(0)("Artno")
                TrimGreyIPOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                TrimGreyIPOHelp.Company = HelpDT.Rows(0)("Company")
                TrimGreyIPOHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                TrimGreyIPOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                TrimGreyIPOHelp.country = HelpDT.Rows(0)("Country")
                TrimGreyIPOHelp.CountryID = HelpDT.Rows(0)("CountryID")
                TrimGreyIPOHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up work orders whose lot is still open (LotClose 'N'), joined to their booked order
    ''' header and to tblGenMst for the production unit name. The dates are converted with style
    ''' 103, so WoDt and DelDt arrive as dd/mm/yyyy text rather than as dates. Ret is set explicitly
    ''' in both branches.
    ''' </summary>
    Public Function WOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False _
     , Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClosed As Boolean = False) As WOTYPE

        ' Most of these columns have width 0. Only the IO number, the two dates, unit, IPO, style,
        ' garment, season and supplier cost number get display width.
        ReDim StrColName(23), StrColCap(23), StrColWidth(23)
        StrColName(0) = "WoNo" : StrColCap(0) = "IO.No." : StrColWidth(0) = 60
        StrColName(1) = "WoDt" : StrColCap(1) = "IO.Date" : StrColWidth(1) = 70
        StrColName(2) = "Unit" : StrColCap(2) = "Production Unit" : StrColWidth(2) = 100
        StrColName(3) = "W.DelDt" : StrColCap(3) = "Del Req. Date" : StrColWidth(3) = 70
        StrColName(4) = "UnitId" : StrColCap(4) = "UnitId" : StrColWidth(4) = 0
        StrColName(5) = "Q.Ipono" : StrColCap(5) = "IpoNO" : StrColWidth(5) = 50
        StrColName(6) = "Style" : StrColCap(6) = "Style" : StrColWidth(6) = 80
        StrColName(7) = "Garment" : StrColCap(7) = "Garment" : StrColWidth(7) = 100
        StrColName(8) = "Season" : StrColCap(8) = "Season" : StrColWidth(8) = 100
        StrColName(9) = "WoQty" : StrColCap(9) = "Qty" : StrColWidth(9) = 0
        StrColName(10) = "Buyer" : StrColCap(10) = "Buyer" : StrColWidth(10) = 0
        StrColName(11) = "BuyerID" : StrColCap(11) = "BuyerId" : StrColWidth(11) = 0
        StrColName(12) = "Started" : StrColCap(12) = "Started" : StrColWidth(12) = 0
        StrColName(13) = "Company" : StrColCap(13) = "Company" : StrColWidth(13) = 0
        StrColName(14) = "CompanyId" : StrColCap(14) = "CompanyId" : StrColWidth(14) = 0
        StrColName(15) = "SuppCostNo" : StrColCap(15) = "SuppCostNo" : StrColWidth(15) = 100
        StrColName(16) = "ConfirmCost" : StrColCap(16) = "ConfirmCost" : StrColWidth(16) = 0
        StrColName(17) = "jWPNO" : StrColCap(17) = "JWPNO" : StrColWidth(17) = 0
        StrColName(18) = "OurRefNo" : StrColCap(18) = "OurRefNo" : StrColWidth(18) = 0
        StrColName(19) = "BuyerOrderNos" : StrColCap(19) = "OrderNos" : StrColWidth(19) = 0
        StrColName(20) = "Fabric" : StrColCap(20) = "Fabric" : StrColWidth(20) = 0
        StrColName(21) = "AccId" : StrColCap(21) = "AccId" : StrColWidth(21) = 0
        StrColName(22) = "AccName" : StrColCap(22) = "Supplier" : StrColWidth(22) = 0
        HelpQry = " Select W.WoNo,Convert(Varchar(10),W.WoDt,103) as WoDt, " & _
                    " G.AccName as Unit,Convert(Varchar(10), W.DelDt, 103) as DelDt, " & _
                    " W.UnitId,Q.Ipono,Style, " & _
                    " Garment, Season,WoQty,Buyer,BuyerId, " & _
                    " W.Started, Q.Company, Q.CompanyId, W.SuppCostNo,W.ConfirmCost,Q.JWPNO,Q.OurRefNo,Q.BuyerOrderNos,Q.Fabric ,G.AccId, G.AccName" & _
                    " From  QryBookedOrderHeader Q,tblWOHdr W, tblGenMst G" & _
                    " Where  W.UnitId = G.AccId And W.Ipono=Q.Ipono  And W.LotClose = 'N'  "

        ' Unlike EndorsIPOHelp, the buyer and user filters are appended to HelpQry itself, ahead
        ' of StrCond. StrCond is appended only when non-empty and must begin with " And ", because
        ' the WHERE clause already ends with the LotClose test.
        If blnChkBuyerLog = True Then
            HelpQry = HelpQry & " And Q.BuyerId in " & gblUserDet.strBuyerIds
            If gblUserDet.blnBuyerlog Then HelpQry = HelpQry & " And Q.UserId =" & Val(gblUserDet.intUserId)
        End If

        If Len(StrCond) > 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by WoNo Desc"
        Dim FGen As frmHelp, ret1 As Boolean
        FGen = New frmHelp
        If blnChkBuyerLog = True Then
            FGen.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then FGen.lblLog.Text = "Buyer+User Loged Help"
        Else
            FGen.lblLog.Visible = False
        End If

        ret1 = FGen.PopulateControls(0, "Factory Order Sheet HELP", 1, Trim(StrDeftext), True)
        If ret1 = True Then FGen.ShowDialog()
        FGen.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Three fields are read by position: 0 is WoNo, 3 is DelDt and 5 is Ipono.
                ' Reordering the SELECT list therefore changes what lands in WONO, DelDt and
                ' Ipono.
                WOHelp.WONO = HelpDT.Rows(0)(0)
                WOHelp.WODate = HelpDT.Rows(0)("WODt")
                WOHelp.Ipono = HelpDT.Rows(0)(5)
                WOHelp.Style = HelpDT.Rows(0)("Style")
                WOHelp.Garment = HelpDT.Rows(0)("Garment")
                WOHelp.Season = HelpDT.Rows(0)("Season")
                WOHelp.Qty = HelpDT.Rows(0)("WoQty")
                WOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                WOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                ' Unit and UnitId are assigned here and again from AccId and AccName below, and
                ' the later, trimmed values are the ones returned. Since the query joins W.UnitId
                ' to G.AccId, both pairs carry the same unit.
                WOHelp.Unit = HelpDT.Rows(0)("Unit")
                WOHelp.UnitId = HelpDT.Rows(0)("UnitID")
                WOHelp.DelDt = HelpDT.Rows(0)(3)
                WOHelp.Started = HelpDT.Rows(0)("Started")
                WOHelp.Company = HelpDT.Rows(0)("Company")
                WOHelp.CompanyId = HelpDT.Rows(0)("CompanyId")
                WOHelp.ConfirmCost = HelpDT.Rows(0)("ConfirmCost")
                WOHelp.SuppCostNo = HelpDT.Rows(0)("SuppCostNo")
                WOHelp.StrJwpNo = HelpDT.Rows(0)("JwpNo")
                WOHelp.StrOurRefNo = HelpDT.Rows(0)("OurRefNo")
                WOHelp.OrderNo = HelpDT.Rows(0)("BuyerOrderNos")
                WOHelp.Fabric = HelpDT.Rows(0)("Fabric")
                WOHelp.UnitId = HelpDT.Rows(0)("AccId")
                WOHelp.Unit = Trim(HelpDT.Rows(0)("AccName"))
                WOHelp.Ret = True
            Else
                WOHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Lists work orders that have fabric lines in tblBomFabricDtl whose FabID exists in
    ''' tblFabricMst, with their unit and booked order details. DISTINCT collapses the join, which
    ''' yields one row per fabric line, to one row per work order and order. StrCond goes just
    ''' before ORDER BY and must begin with " And ". There is no buyer filter here.
    ''' </summary>
    Public Function WOIssHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "") As WOTYPE
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)
        StrColName(0) = "WoNo" : StrColCap(0) = "Wo. No." : StrColWidth(0) = 60
        StrColName(1) = "WoDt" : StrColCap(1) = "WO. Date" : StrColWidth(1) = 70
        StrColName(2) = "Unit" : StrColCap(2) = "Production Unit" : StrColWidth(2) = 100
        StrColName(3) = "UnitId" : StrColCap(3) = "UnitId" : StrColWidth(3) = 0
        StrColName(4) = "Ipono" : StrColCap(4) = "IpoNO" : StrColWidth(4) = 70
        StrColName(5) = "Orderno" : StrColCap(5) = "OrderNo" : StrColWidth(5) = 50
        StrColName(6) = "Style" : StrColCap(6) = "Style" : StrColWidth(6) = 80
        StrColName(7) = "ArtNo" : StrColCap(7) = "Art No" : StrColWidth(7) = 80
        StrColName(8) = "Buyer" : StrColCap(8) = "Buyer" : StrColWidth(8) = 100
        StrColName(9) = "BuyerID" : StrColCap(9) = "BuyerId" : StrColWidth(9) = 0
        StrColName(10) = "Company" : StrColCap(10) = "Company" : StrColWidth(10) = 100
        StrColName(11) = "CompanyId" : StrColCap(11) = "CompanyId" : StrColWidth(11) = 0
        StrColName(12) = "OrderID" : StrColCap(12) = "OrderID" : StrColWidth(12) = 0

        HelpQry = " Select Distinct B.WONO,Convert(Varchar(10),W.WoDt,103) as WoDt,G.AccName as unit,G.AccId as UnitID, " & _
                    " O.IPONO, O.OrderNo, O.Style, O.ArtNo, O.Buyer, O.BuyerId, O.Company, O.CompanyID, O.OrderID " & _
                    " from tblBomFabricDtl B,tblWOHdr W,tblGenMst G,QryBookedOrders O,tblFabricMst F " & _
                    " where B.WONO = W.WONO And G.AccID = W.UnitID" & _
                    " And O.OrderId = W.OrderID And F.FabID=B.FabID " & StrCond & " Order by B.WONO Desc"
        Dim FGen As frmHelp, ret1 As Boolean
        FGen = New frmHelp
        ret1 = FGen.PopulateControls(0, "Wo No HELP", 1, Trim(StrDeftext), True)
        If ret1 = True Then FGen.ShowDialog()
        FGen.Dispose()
        Try
            ' OrderID is read back by the name "Orderid", relying on the case-insensitive column
            ' lookup. Ret is set False explicitly when HelpDT is empty.
            If HelpDT.Rows.Count <> 0 Then
                WOIssHelp.WONO = HelpDT.Rows(0)("WONO")
                WOIssHelp.WODate = HelpDT.Rows(0)("WODt")
                WOIssHelp.Orderid = HelpDT.Rows(0)("Orderid")
                WOIssHelp.Ipono = HelpDT.Rows(0)("Ipono")
                WOIssHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                WOIssHelp.Style = HelpDT.Rows(0)("Style")
                WOIssHelp.Article = HelpDT.Rows(0)("Artno")
                WOIssHelp.Buyer = HelpDT.Rows(0)("Buyer")
                WOIssHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                WOIssHelp.Unit = HelpDT.Rows(0)("Unit")
                WOIssHelp.UnitId = HelpDT.Rows(0)("UnitID")
                WOIssHelp.Company = HelpDT.Rows(0)("Company")
                WOIssHelp.CompanyId = HelpDT.Rows(0)("CompanyId")
                WOIssHelp.Ret = True
            Else
                WOIssHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
End Class
End Namespace
