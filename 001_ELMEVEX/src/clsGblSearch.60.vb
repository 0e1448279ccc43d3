' Three lookup helpers share one pattern. Each fills the shared column arrays (names, captions,
' widths) and the shared HelpQry text, opens an frmHelp dialog, then copies row 0 of the shared
' HelpDT table into a returned structure. The three arrays are index-aligned, so entry i of each
' describes the same query column, and a width of 0 gives a column no visible width while its
' value is still returned. Callers pass extra SQL through StrCond, which is appended as-is after
' the base WHERE clause. The arrays and query are shared members, so each helper overwrites
' whatever the previous lookup left there.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Looks up booked orders that have at least one tblTrimSpec row joined on OrderID. Distinct
    ''' collapses an order with several spec rows into one line. Returns an IPONO whose Ret is True
    ''' only when the picked row was copied in full.
    ''' </summary>
    Public Function SpecTrimIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO
        ' ReDim without Preserve discards the previous lookup's entries; an upper bound of 10
        ' gives 11 slots, one per selected column.
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)

        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "ArtNo"
        StrColName(5) = "Buyer"
        StrColName(6) = "Company"
        StrColName(7) = "CompanyID"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Country"
        StrColName(10) = "CountryID"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNO"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Article. No"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "Company"
        StrColCap(7) = "CompanyID"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Country"
        StrColCap(10) = "CountryID"

        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80


        ' Gives the Buyer column no width when the caller's condition already filters by buyer.
        ' For example, StrCond = " And Q.BuyerId=7" lowercases to contain "buyerid", so
        ' StrColWidth(5) becomes 0.
        If InStr(LCase(StrCond), "buyerid", CompareMethod.Text) > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 80
        End If


        ' Matches the shorter "company", so a condition on either Q.Company or Q.CompanyId gives
        ' the Company column no width; CriticalIPOHelp tests for "companyid" instead.
        If InStr(LCase(StrCond), "company") > 0 Then
            StrColWidth(6) = 0
        Else
            StrColWidth(6) = 80
        End If


        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 0

        ' StrCond follows the join predicate directly, so it must be empty or begin with a
        ' connector such as " And ".
        HelpQry = " Select Distinct Q.Orderid,Q.Ipono,Q.Orderno,Q.Style,Q.ArtNo, Q.Buyer, Q.Company, CompanyId, BuyerId,Q.Country,Q.CountryID " & _
         " From QryBookedOrders Q,tblTrimSpec S" & _
                  " Where S.OrderID=Q.OrderID " & StrCond
        ' strBuyerIds is pasted after IN untouched, so it must already be a parenthesised list
        ' such as (3,8). The filter goes before the ORDER BY, which has to stay last.
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And Q.BuyerId in " & Trim(gblUserDet.strBuyerIds)
        End If
        HelpQry = HelpQry & " Order by Q.IPoNo Desc "


        Dim stRET As IPONO
        Dim FSearch As New frmHelp

        ' The dialog is shown only when PopUlateControls returns True. The form is disposed before
        ' HelpDT is read, so the selection is read from state outside the form.
        If FSearch.PopUlateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) Then FSearch.ShowDialog()
        FSearch.Dispose()
        Try
            ' Exit Function returns the function's unassigned return value rather than stRET, so
            ' no field, Ret included, is set.
            If HelpDT.Rows.Count = 0 Then Exit Function
            stRET.Orderid = HelpDT.Rows(0).Item("Orderid")
            stRET.Ipono = HelpDT.Rows(0).Item("Ipono")
            stRET.OrderNo = HelpDT.Rows(0).Item("Orderno")
            stRET.Style = HelpDT.Rows(0).Item("Style")
            stRET.Article = HelpDT.Rows(0).Item("Artno")
            stRET.Buyer = HelpDT.Rows(0).Item("Buyer")
            stRET.Company = HelpDT.Rows(0).Item("Company")
            stRET.CompanyID = HelpDT.Rows(0).Item("CompanyID")
            stRET.BuyerID = HelpDT.Rows(0).Item("BuyerID")
            stRET.country = HelpDT.Rows(0).Item("Country")
            stRET.CountryID = HelpDT.Rows(0).Item("CountryID")
            ' Ret is set last, so an exception on any earlier column leaves it at its default
            ' while earlier fields may already hold values.
            stRET.Ret = True

        Catch ex As Exception
            ' Failures such as a missing column name are reported here, and the partly filled
            ' stRET is still returned.
            MsgBox(ex.ToString)
        End Try
        Return stRET
    End Function
    ''' <summary>
    ''' Follows the same lookup pattern over tblppmst with three columns, keeping PPId but giving it
    ''' width 0; rows are ordered by Type.
    ''' </summary>
    Public Function PPMHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As PPMType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        StrColName(0) = "PPId"
        StrColName(1) = "PPDesc"
        StrColName(2) = "Type"

        StrColCap(0) = "PPId"
        StrColCap(1) = "Description"
        StrColCap(2) = "Type"

        StrColWidth(0) = 0
        StrColWidth(1) = 200
        StrColWidth(2) = 200
        ' The "where 1=1" gives StrCond a clause to follow, so it can begin with " And " even when
        ' it is the only filter.
        HelpQry = "select PPId,PPDesc,Type from tblppmst where 1=1 " & StrCond & " order by Type "
        Dim stRET As PPMType
        Dim FSearch As New frmHelp
        If FSearch.PopUlateControls(1, "PPM Selection", 1, Trim(StrDeftext), True) Then FSearch.ShowDialog()
        FSearch.Dispose()

        Try
            If HelpDT.Rows.Count = 0 Then Exit Function
            stRET.PPId = HelpDT.Rows(0).Item("PPId")
            stRET.PPDesc = HelpDT.Rows(0).Item("PPDesc")
            stRET.Type = HelpDT.Rows(0).Item("Type")
            stRET.Ret = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Return stRET
    End Function
    ''' <summary>
    ''' Looks up booked orders that have a tblCriticalHdr row with the same OrderNo and returns 30
    ''' columns, of which only columns 1 to 11 can get a visible width. It can optionally restrict
    ''' results to the user's buyers, to the user, and to orders not cancelled or closed.
    ''' </summary>
    Public Function CriticalIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As IPONO
        ReDim StrColName(29)
        ReDim StrColCap(29)
        ReDim StrColWidth(29)
        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "CriticalId"
        StrColName(4) = "Style"
        StrColName(5) = "ShipDt"
        StrColName(6) = "ArtNo"
        StrColName(7) = "Garment"
        StrColName(8) = "Season"
        StrColName(9) = "Qty"
        StrColName(10) = "Buyer"
        StrColName(11) = "Company"
        StrColName(12) = "GarmentID"
        StrColName(13) = "SeasonID"
        StrColName(14) = "CompanyID"
        StrColName(15) = "BuyerID"
        StrColName(16) = "Country"
        StrColName(17) = "CountryID"

        StrColName(18) = "OrderDT"
        StrColName(19) = "WdQty"
        StrColName(20) = "FabSpec"
        StrColName(21) = "TrimSpec"
        StrColName(22) = "GarmentType"
        StrColName(23) = "FabLockDt"
        StrColName(24) = "TrimLockDt"
        StrColName(25) = "IpoDt"
        StrColName(26) = "PropSpec"

        StrColName(27) = "Exchange"
        StrColName(28) = "Curr"
        StrColName(29) = "CostNo"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNo"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "CriticalNo"
        StrColCap(4) = "Style"
        StrColCap(5) = "ShipDt"
        StrColCap(6) = "Article. No"
        StrColCap(7) = "Garment"
        StrColCap(8) = "Season"
        StrColCap(9) = "Qty"
        StrColCap(10) = "Buyer"
        StrColCap(11) = "Company"
        StrColCap(12) = "GarmentID"
        StrColCap(13) = "SeasonID"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "BuyerID"
        StrColCap(16) = "Country"
        StrColCap(17) = "CountryID"
        StrColCap(18) = "OrderDt"
        StrColCap(19) = "WoQty"
        StrColCap(20) = "FabSpec"
        StrColCap(21) = "TrimSpec"
        StrColCap(22) = "GarmentType"
        StrColCap(23) = "FabLockDt"
        StrColCap(24) = "TrimLockDt"
        StrColCap(25) = "IpoDt"
        StrColCap(26) = "PropSpec"
        StrColCap(27) = "Exchange"
        StrColCap(28) = "Curr"
        StrColCap(29) = "CostNo"

        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 60
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 80


        ' These tests use only LCase, which is enough because the search literals are already
        ' lower case.
        If InStr(LCase(StrCond), "buyerid") > 0 Then
            StrColWidth(10) = 0
        Else
            StrColWidth(10) = 100
        End If


        ' Needs "companyid", so a condition on Q.Company alone leaves the Company column visible.
        If InStr(LCase(StrCond), "companyid") > 0 Then
            StrColWidth(11) = 0
        Else
            StrColWidth(11) = 100
        End If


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
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0


        ' Style 103 converts the dates to dd/mm/yyyy text, so ShipDt, FabLockDt, TrimLockDt and
        ' IpoDt come back as strings, while OrderDt is left unconverted.
        HelpQry = " Select Q.Orderid,Q.Ipono,Q.Orderno,H.CriticalId,Q.Style," & _
            " Convert(varchar(10),Q.ShipDt,103)as ShipDt,Q.ArtNo,Q.Garment, " & _
            " Q.Season,Q.Qty, Q.Buyer, Q.Company,Q.GarmentId,Q.SeasonID, " & _
            " Q.CompanyId,Q.BuyerId,Q.Country,Q.CountryID, " & _
            "  Q.OrderDt,Q.Wdqty, " & _
            " Q.FabSpec,Q.TrimSpec, Q.GarmentType, " & _
            " Convert(varchar(10),Q.FabLockDt,103)as FabLockDt," & _
            " Convert(varchar(10),Q.TrimLockDt,103)as TrimLockDt," & _
            " Convert(varchar(10),Q.IpoDt,103) as IpoDt, " & _
            " Q.PropSpec,Q.Exchange,Q.Curr,Q.CostNo " & _
            " From QryBookedOrders as Q,tblCriticalHdr as H  " & _
            " Where 1 = 1 and Q.OrderNo = H.OrderNo " & StrCond

        ' The UserId filter is added only inside the buyer check, so blnBuyerlog has no effect
        ' when blnChkBuyerLog is False. Val turns intUserId into a number; for example, 42 gives "
        ' And UserId =42".
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        ' Each flag adds one equality on 'N'; with both flags False, cancelled and closed orders
        ' are listed too.
        If blnWithCancel Then
            HelpQry += " And Cancelled ='N'"
        End If

        If blnWithClose Then
            HelpQry += " And Closed ='N'"
        End If


        ' Appended after every optional filter because ORDER BY must end the statement.
        HelpQry += " Order by Ipono Desc"

        Dim stRET As IPONO
        Dim FSearch As New frmHelp

        ' The label's text changes only for buyer-plus-user logging; otherwise, when shown, it
        ' keeps the text the form already has.
        If blnChkBuyerLog Then
            FSearch.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                FSearch.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            FSearch.lblLog.Visible = False

        End If

        If FSearch.PopUlateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) Then FSearch.ShowDialog()
        FSearch.Dispose()
        Try
            If HelpDT.Rows.Count = 0 Then Exit Function
            stRET.Orderid = HelpDT.Rows(0).Item("Orderid")
            stRET.Ipono = HelpDT.Rows(0).Item("Ipono")
            stRET.OrderNo = HelpDT.Rows(0).Item("Orderno")
            stRET.Style = HelpDT.Rows(0).Item("Style")
            stRET.Article = HelpDT.Rows(0).Item("Artno")
            stRET.Garment = HelpDT.Rows(0).Item("Garment")
            stRET.Season = HelpDT.Rows(0).Item("Season")
            stRET.Qty = HelpDT.Rows(0).Item("Qty")
            stRET.Buyer = HelpDT.Rows(0).Item("Buyer")
            stRET.Company = HelpDT.Rows(0).Item("Company")
            stRET.GarmentId = HelpDT.Rows(0).Item("GarmentID")
            stRET.SeasonID = HelpDT.Rows(0).Item("SeasonID")
            stRET.CompanyID = HelpDT.Rows(0).Item("CompanyID")
            stRET.BuyerID = HelpDT.Rows(0).Item("BuyerID")

            stRET.country = HelpDT.Rows(0).Item("Country")
            stRET.CountryID = HelpDT.Rows(0).Item("CountryID")
            stRET.OrderDt = HelpDT.Rows(0).Item("OrderDt")
            ' The WoQty field is filled from the Wdqty column, the name used in StrColName(19) and
            ' in the query.
            stRET.WoQty = HelpDT.Rows(0).Item("Wdqty")
            stRET.FabSpec = HelpDT.Rows(0).Item("FabSpec")
            stRET.TrimSpec = HelpDT.Rows(0).Item("TrimSpec")
            stRET.GarmentType = HelpDT.Rows(0).Item("GarmentType")
            stRET.FLockDt = HelpDT.Rows(0).Item("FabLockDt")
            stRET.TLockDt = HelpDT.Rows(0).Item("TrimLockDt")
            stRET.IPODt = HelpDT.Rows(0).Item("IpoDt")
            stRET.ShipDt = HelpDT.Rows(0).Item("ShipDt")
            stRET.PropSpec = HelpDT.Rows(0).Item("PropSpec")
            ' Val turns the exchange rate and cost number into numbers, so text that does not
            ' start with a digit gives 0; Trim strips spaces from Curr.
            stRET.ExRate = Val(HelpDT.Rows(0).Item("exchange"))
            stRET.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
            stRET.CostNo = Val(HelpDT.Rows(0).Item("Costno"))

            stRET.Ret = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return stRET
    End Function

End Class
End Namespace
