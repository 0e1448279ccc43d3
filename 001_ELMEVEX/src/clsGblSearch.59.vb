' Each lookup here follows the same steps. It sizes and fills the shared StrColName, StrColCap and
' StrColWidth arrays (one entry per selected column) and builds the SQL in the shared HelpQry
' string. It then opens a frmHelp dialog through PopulateControls and ShowDialog, disposes it, and
' copies the first row of the shared HelpDT table into a result structure. The arrays and HelpQry
' must be set before PopulateControls is called, and HelpDT is read only after the dialog has
' closed. Calls are not safe to overlap, because every function overwrites the same shared fields.
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns the chosen job-work order with its buyer, company, season, garment, costing and
    ''' division details. Ret is set to True only when HelpDT holds a row. If reading any field
    ''' throws, Ret is reset to False and the message is shown.
    ''' </summary>
    Public Function JWPNOHelpOnly(ByVal strDefText As String, Optional ByVal strCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As IPOsOnly
        ' The three arrays must hold 24 entries, index 0 to 23, matching the 24 columns of the
        ' SELECT below, because the result is later read partly by position.
        ReDim StrColName(23) : ReDim StrColCap(23) : ReDim StrColWidth(23)
        StrColName(0) = "JWPNO" : StrColName(1) = "M.IPONO" : StrColName(2) = "OurRefNo" : StrColName(3) = "IPODt"
        StrColName(4) = "PckDt" : StrColName(5) = "StyleNo" : StrColName(6) = "Fabric" : StrColName(7) = "Garment"
        StrColName(8) = "Season" : StrColName(9) = "B.Buyer" : StrColName(10) = "B.BuyerId" : StrColName(11) = "TotalQty"
        StrColName(12) = "CompanyId" : StrColName(13) = "Company" : StrColName(14) = "GarmentID" : StrColName(15) = "SeasonID"
        StrColName(16) = "Q.F_SampleNo" : StrColName(17) = "Q.SampleSNo" : StrColName(18) = "Q.CostNo" : StrColName(19) = "Q.CostsNo"
        StrColName(20) = "BuyerOrderNos" : StrColName(21) = "OrderType" : StrColName(22) = "DivId" : StrColName(23) = "Division"

        StrColCap(0) = "JWP No" : StrColCap(1) = "Ipo No" : StrColCap(2) = "OurRef. No" : StrColCap(3) = "Ipo Date"
        StrColCap(4) = "Pack Recd Dt" : StrColCap(5) = "style" : StrColCap(6) = "Fabric" : StrColCap(7) = "Garment"
        StrColCap(8) = "Season" : StrColCap(9) = "Buyer" : StrColCap(10) = "BuyId" : StrColCap(11) = "TotalQty"
        StrColCap(12) = "CompanyId" : StrColCap(13) = "Company" : StrColCap(14) = "GarmentID" : StrColCap(15) = "SeasonID"
        StrColCap(16) = "F_SampleNo" : StrColCap(17) = "SampleNo" : StrColCap(18) = "CostNo" : StrColCap(19) = "CostNo"
        StrColCap(20) = "OrderNos" : StrColCap(21) = "OrderType" : StrColCap(22) = "Department Id" : StrColCap(23) = "Department"

        ' A width of 0 is given to id columns and other columns the grid is not meant to show.
        ' Zero-width columns are still read into the result.
        StrColWidth(0) = 100 : StrColWidth(1) = 80 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 100
        StrColWidth(5) = 100 : StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 100 : StrColWidth(9) = 180
        StrColWidth(10) = 0 : StrColWidth(11) = 100 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0
        StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 80 : StrColWidth(18) = 0 : StrColWidth(19) = 80
        StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 100

        ' Style 103 in Convert makes IpoDt and PckDt text in dd/mm/yyyy form, so IPODate is
        ' returned as a string. The join with tblOrderDtl can repeat a header once per detail
        ' line, and Distinct collapses those duplicates.
        HelpQry = " Select Distinct M.JWPNo,M.IPONO,M.OurRefNo,convert(char(10),M.IPODt,103) as IpoDt," & _
        "Convert(char(10),M.PckDt,103) as PckDt,  M.StyleNo,M.Fabric,G.Garment,S.Season,B.Buyer,M.BuyerId," & _
        "M.TotalQty,C.CompanyId,C.Company,  M.F_GarmentId as GarmentID,M.F_Seasonid as SeasonID," & _
        "Q.F_SampleNo,Q.SampleSNo,Q.CostNo,Q.CostsNo,M.BuyerOrderNos,M.OrderType,Q.DivId,Q.Division   From " & _
         " tblOrderHdr M,tblBuyerMst B,tblcompanymst C,tblGarmentMst as G,tblSeasonMst as S, " & _
         " tblOrderDtl as O,qryBookedOrderHeader Q Where M.Ipono=O.Ipono and M.F_GarmentId=G.GarmentId and  " & _
         " M.F_Seasonid=S.Seasonid and M.BuyerId=B.BuyerId and M.CompanyId = C.CompanyId And  " & _
         " Q.Ipono=O.Ipono And Q.Ipono=M.IPono "
        ' The cancel and close filters test tblOrderDtl (alias O), not the header. An order
        ' therefore stays listed while any detail line is still uncancelled or unclosed.
        If blnWithCancel Then
            HelpQry = HelpQry & " And O.Cancelled ='N'"
        End If
        If blnWithClose Then
            HelpQry = HelpQry & " And O.Closed ='N'"
        End If
        ' strCond is pasted straight after the fixed WHERE clause, so callers must begin it with "
        ' And ". An all-blank value is skipped.
        If Len(Trim(strCond)) > 0 Then
            HelpQry = HelpQry & strCond
        End If
        If blnChkBuyerLog Then
            ' strBuyerIds follows "in" directly, so it must already be a parenthesised SQL list.
            ' The user-id filter is added only on top of the buyer filter, never on its own.
            HelpQry = HelpQry & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then
                HelpQry = HelpQry & " And M.UserId =" & Val(gblUserDet.intUserId)
            End If
        End If
        HelpQry = HelpQry & " Order by M.JWPNo Desc"
        Dim dsHelp As frmHelp = New frmHelp
        ' The label's text changes only in the combined buyer-and-user case. With the buyer filter
        ' alone it stays visible with whatever text the form design gives it.
        If blnChkBuyerLog Then
            dsHelp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                dsHelp.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            dsHelp.lblLog.Visible = False
        End If
        If dsHelp.PopulateControls(0, "JWPNO Help", 1, strDefText, True) Then dsHelp.ShowDialog()
        dsHelp.Dispose()
        Try
            ' Positional reads depend on the SELECT order. For example, index 9 is B.Buyer, 10 is
            ' M.BuyerId, and 16 to 19 are the four sample and costing columns. Reordering the
            ' query without updating these indexes returns wrong values.
            If HelpDT.Rows.Count <> 0 Then
                JWPNOHelpOnly.Ret = True
                JWPNOHelpOnly.JWPNo = Trim(HelpDT.Rows(0)(0))
                JWPNOHelpOnly.IPONO = Trim(HelpDT.Rows(0)(1))
                JWPNOHelpOnly.OurRefNo = Trim(HelpDT.Rows(0)(2))
                JWPNOHelpOnly.IPODate = Trim(HelpDT.Rows(0)("IpoDt"))
                JWPNOHelpOnly.StyleNo = Trim(HelpDT.Rows(0)("StyleNo"))
                ' Concatenating with "" turns a DBNull into an empty string before Trim. Columns
                ' read without it, such as Garment or Season, throw on null and end up in the
                ' Catch.
                JWPNOHelpOnly.Fabric = Trim(HelpDT.Rows(0)("Fabric") & "")
                JWPNOHelpOnly.GarmentID = HelpDT.Rows(0)("GarmentID")
                JWPNOHelpOnly.Garment = Trim(HelpDT.Rows(0)("Garment"))
                JWPNOHelpOnly.SeasonID = HelpDT.Rows(0)("SeasonID")
                JWPNOHelpOnly.Season = Trim(HelpDT.Rows(0)("Season"))
                JWPNOHelpOnly.Buyer = Trim(HelpDT.Rows(0)(9))
                JWPNOHelpOnly.BuyerId = HelpDT.Rows(0)(10)
                JWPNOHelpOnly.Company = HelpDT.Rows(0)("Company")
                JWPNOHelpOnly.CompanyID = HelpDT.Rows(0)("CompanyId")
                ' Val yields 0 for empty or non-numeric text, so these numeric fields never fail
                ' on bad data.
                JWPNOHelpOnly.TotalQty = Val(HelpDT.Rows(0)("TotalQty"))
                JWPNOHelpOnly.SampleNo = Val(HelpDT.Rows(0)(16))
                JWPNOHelpOnly.SamplesNo = Val(HelpDT.Rows(0)(17))
                JWPNOHelpOnly.CostNo = Val(HelpDT.Rows(0)(18))
                JWPNOHelpOnly.CostSno = Val(HelpDT.Rows(0)(19))
                JWPNOHelpOnly.OrderNos = Trim(HelpDT.Rows(0)("BuyerOrderNos") & "")
                JWPNOHelpOnly.OrderType = Trim(HelpDT.Rows(0)("OrderType"))
                JWPNOHelpOnly.DeptId = Val(HelpDT.Rows(0)("DivId"))
                JWPNOHelpOnly.Department = Trim(HelpDT.Rows(0)("Division"))
            End If
        Catch ex As Exception
            JWPNOHelpOnly.Ret = False
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the chosen tax with its percentages and sub-type. Rows with TaxId 1 are always left
    ''' out of the list.
    ''' </summary>
    Public Function TaxMaster(Optional ByVal strDefText As String = "") As TaxType
        ReDim StrColName(5) : ReDim StrColCap(5) : ReDim StrColWidth(5)
        StrColName(0) = "TaxId" : StrColName(1) = "TaxName" : StrColName(2) = "TaxPer" : StrColName(3) = "SurPer" : StrColName(4) = "SubTaxName" : StrColName(5) = "SubType"
        StrColCap(0) = "Tax Id" : StrColCap(1) = "TaxName" : StrColCap(2) = "TaxPer" : StrColCap(3) = "SurPer" : StrColCap(4) = "Sub Tax Name" : StrColCap(5) = "Type"
        ' TaxId and SubType get width 0 but are still returned. The list is ordered by name, not
        ' by id.
        StrColWidth(0) = 0 : StrColWidth(1) = 120 : StrColWidth(2) = 70 : StrColWidth(3) = 70 : StrColWidth(4) = 120 : StrColWidth(5) = 0
        HelpQry = " Select TaxId, TaxName,TaxPer,SurPer,SubTaxName, SubType " & _
                  "From  tblTaxMst Where TaxId <> 1  Order by TaxName "
        Dim dsHelp As frmHelp = New frmHelp
        If dsHelp.PopulateControls(1, "Tax Master", 1, Trim(strDefText), True) Then dsHelp.ShowDialog()
        dsHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TaxMaster.Ret = True
                TaxMaster.TaxID = Val(HelpDT.Rows(0)(0))
                TaxMaster.TaxName = Trim(HelpDT.Rows(0)(1))
                TaxMaster.taxPer = Val(HelpDT.Rows(0)(2))
                TaxMaster.SurCharge = Val(HelpDT.Rows(0)(3))
                ' Only SubTaxName and SubType are null-guarded with & "". A null TaxName would
                ' raise, and the Catch would then set Ret to False.
                TaxMaster.SubTaxName = Trim(HelpDT.Rows(0)(4) & "")
                TaxMaster.SubType = Trim(HelpDT.Rows(0)(5) & "")
            End If
        Catch ex As Exception
            TaxMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns the chosen track event's id, code and name. The rows are listed highest TrackId
    ''' first.
    ''' </summary>
    Public Function TrackMaster(Optional ByVal strDefText As String = "") As TrackNames
        ReDim StrColName(2) : ReDim StrColCap(2) : ReDim StrColWidth(2)
        StrColName(0) = "TrackId" : StrColName(1) = "Track_Code" : StrColName(2) = "Trackname"
        StrColCap(0) = "Track Id" : StrColCap(1) = "Event Code" : StrColCap(2) = "Event Name"
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 400
        Dim strCondition As String
        HelpQry = " Select TrackId,Track_Code,TrackName From  tblTrackMst  " & strCondition & " Order by TrackId Desc "
        Dim dsHelp As frmHelp = New frmHelp
        If dsHelp.PopulateControls(1, "Track Master", 1, Trim(strDefText), True) Then dsHelp.ShowDialog()
        dsHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrackMaster.Ret = True
                ' Column 0, TrackId, has width 0 but is still read here by position along with the
                ' code and name.
                TrackMaster.TrackId = Val(HelpDT.Rows(0)(0))
                TrackMaster.TrackCode = Trim(HelpDT.Rows(0)(1))
                TrackMaster.TrackName = Trim(HelpDT.Rows(0)(2))
            End If
        Catch ex As Exception
            TrackMaster.Ret = False

            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns one country-level order line from QryCountryOrders, including quantity, slot
    ''' numbers, delivery date and rate. Unlike the other lookups, it sets Ret to False explicitly
    ''' when no row comes back.
    ''' </summary>
    Public Function CountryIpoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerlog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As CountryIPONO

        ReDim StrColName(18) : ReDim StrColCap(18) : ReDim StrColWidth(18)
        StrColName(0) = "OrderId" : StrColName(1) = "Ipono" : StrColName(2) = "OrderNo" : StrColName(3) = "Style"
        StrColName(4) = "Country" : StrColName(5) = "Dest" : StrColName(6) = "OrderQty" : StrColName(7) = "OrderSlno"
        StrColName(8) = "ConSlno" : StrColName(9) = "DelDt" : StrColName(10) = "ArtNo" : StrColName(11) = "Season"
        StrColName(12) = "Garment" : StrColName(13) = "Buyer" : StrColName(14) = "Company" : StrColName(15) = "BuyerId"
        StrColName(16) = "CompanyId" : StrColName(17) = "CountryId" : StrColName(18) = "Rate"

        StrColCap(0) = "OrderId" : StrColCap(1) = "IpoNO" : StrColCap(2) = "OrderNo" : StrColCap(3) = "Style"
        StrColCap(4) = "Country" : StrColCap(5) = "Destination" : StrColCap(6) = "OrderQty" : StrColCap(7) = "OrderSlno"
        StrColCap(8) = "ConSlno" : StrColCap(9) = "Del.Dt" : StrColCap(10) = "ArtNo" : StrColCap(11) = "Season"
        StrColCap(12) = "Garment" : StrColCap(13) = "Buyer" : StrColCap(14) = "Company" : StrColCap(15) = "BuyerId"
        StrColCap(16) = "CompanyId" : StrColCap(17) = "CountryId" : StrColCap(18) = "Rate"

        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 80 : StrColWidth(3) = 120 : StrColWidth(4) = 100 : StrColWidth(5) = 100
        StrColWidth(6) = 80 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 80 : StrColWidth(10) = 80 : StrColWidth(11) = 80
        StrColWidth(12) = 80 : StrColWidth(13) = 80 : StrColWidth(14) = 80 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0
        StrColWidth(18) = 0

        ' "Where 1=1" lets every optional filter below be appended uniformly as " And ...",
        ' whichever of them are present. DelDt comes back as dd/mm/yyyy text through style 103.
        HelpQry = "Select OrderId,Ipono,OrderNo,Style,Country,Dest,OrderQty, " & _
                  " OrderSlno,ConSlno,Convert(Varchar(10),DelDt,103) as DelDt,ArtNo,Season,Garment,Buyer,Company,BuyerId,CompanyId,CountryId,Rate" & _
                  " From  QryCountryOrders Where 1=1 "
        ' These filters use unqualified column names, so BuyerId, Cancelled and Closed must exist
        ' in QryCountryOrders itself.
        If blnChkBuyerlog Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
        End If
        If blnWithCancel Then
            HelpQry = HelpQry & " And Cancelled ='N'"
        End If
        If blnWithClose Then
            HelpQry = HelpQry & " And Closed ='N'"
        End If
        ' Here StrCond is checked with Len but not trimmed, so a blank-only string is still
        ' appended.
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & StrCond
        End If
        HelpQry = HelpQry & " Order by OrderId Desc"
        Dim dsHelp As frmHelp = New frmHelp
        If dsHelp.PopulateControls(1, "Ipo Selection", 1, StrDefText, True) Then dsHelp.ShowDialog()
        dsHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                CountryIpoHelp.Ret = True
                CountryIpoHelp.Orderid = Val(HelpDT.Rows(0)(0))
                ' Ipono is parsed with Val, so a non-numeric IPO number becomes 0. Every field is
                ' read by position and must follow the SELECT order above.
                CountryIpoHelp.Ipono = Val(HelpDT.Rows(0)(1))
                CountryIpoHelp.OrderNo = Trim(HelpDT.Rows(0)(2))
                CountryIpoHelp.Style = Trim(HelpDT.Rows(0)(3))
                CountryIpoHelp.country = Trim(HelpDT.Rows(0)(4))
                CountryIpoHelp.Dest = Trim(HelpDT.Rows(0)(5) & "")
                CountryIpoHelp.Qty = Val(HelpDT.Rows(0)(6))
                CountryIpoHelp.OrderSlno = Val(HelpDT.Rows(0)(7))
                CountryIpoHelp.ConSlno = Val(HelpDT.Rows(0)(8))
                CountryIpoHelp.DelDt = Trim(HelpDT.Rows(0)(9))
                CountryIpoHelp.Article = Trim(HelpDT.Rows(0)(10) & "")
                CountryIpoHelp.Season = Trim(HelpDT.Rows(0)(11))
                CountryIpoHelp.Garment = Trim(HelpDT.Rows(0)(12))
                CountryIpoHelp.Buyer = Trim(HelpDT.Rows(0)(13))
                CountryIpoHelp.Company = Trim(HelpDT.Rows(0)(14))
                CountryIpoHelp.BuyerID = Val(HelpDT.Rows(0)(15))
                CountryIpoHelp.CompanyID = Val(HelpDT.Rows(0)(16))
                CountryIpoHelp.CountryID = Val(HelpDT.Rows(0)(17))
                CountryIpoHelp.Rate = Val(HelpDT.Rows(0)(18))
            Else
                CountryIpoHelp.Ret = False
            End If
        Catch ex As Exception
            CountryIpoHelp.Ret = False
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Ipo Selection")
        End Try
    End Function

    ''' <summary>
    ''' Lists only orders that have at least one row in tblFabSpec, through the join on OrderID.
    ''' Distinct keeps one row per order, however many spec rows it has.
    ''' </summary>
    Function SpecIPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As IPONO


        ReDim StrColName(10) : ReDim StrColCap(10) : ReDim StrColWidth(10)
        StrColName(0) = "Orderid" : StrColName(1) = "Ipono" : StrColName(2) = "Orderno" : StrColName(3) = "Style"
        StrColName(4) = "ArtNo" : StrColName(5) = "Buyer" : StrColName(6) = "Company" : StrColName(7) = "CompanyID"
        StrColName(8) = "BuyerID" : StrColName(9) = "Country" : StrColName(10) = "CountryID"

        StrColCap(0) = "Orderid" : StrColCap(1) = "IpoNO" : StrColCap(2) = "Orderno" : StrColCap(3) = "Style"
        StrColCap(4) = "Article. No" : StrColCap(5) = "Buyer" : StrColCap(6) = "Company" : StrColCap(7) = "CompanyID"
        StrColCap(8) = "BuyerID" : StrColCap(9) = "Country" : StrColCap(10) = "CountryID"

        StrColWidth(0) = 0 : StrColWidth(1) = 60 : StrColWidth(2) = 60 : StrColWidth(3) = 80 : StrColWidth(4) = 80

        ' When the caller's condition already filters by buyer or company, the matching column is
        ' given width 0. The test is a plain substring match, so " And Q.BuyerId=5" counts, as
        ' would any text containing "buyerid".
        If InStr(LCase(StrCond), "buyerid", CompareMethod.Text) > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 80
        End If
        If InStr(LCase(StrCond), "companyid", CompareMethod.Text) > 0 Then
            StrColWidth(6) = 0
        Else
            StrColWidth(6) = 80
        End If
        StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 100 : StrColWidth(10) = 0

        ' StrCond is appended right after the join condition with no emptiness check, so it must
        ' be empty or start with " And ".
        HelpQry = " Select Distinct Q.Orderid,Q.Ipono,Q.Orderno,Q.Style,Q.ArtNo, " & _
                          "Q.Buyer, Q.Company, CompanyId, BuyerId,Q.Country,Q.CountryID " & _
                          " From QryBookedOrders Q,tblFabSpec S Where S.OrderID=Q.OrderID " & StrCond
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And Q.BuyerId in " & Trim(gblUserDet.strBuyerIds)
        End If
        HelpQry = HelpQry & " Order by Q.IPoNo Desc "
        Dim dsHelp As frmHelp = New frmHelp
        If dsHelp.PopulateControls(1, "IPO Selection", 1, Trim(StrDeftext), True) Then dsHelp.ShowDialog()
        dsHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Fields are read by name without Val or & "", so a null value throws. Ret is set
                ' last, so it is True only when every field copied successfully.
                SpecIPOHelp.Orderid = HelpDT.Rows(0)("Orderid")
                SpecIPOHelp.Ipono = HelpDT.Rows(0)("Ipono")
                SpecIPOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                SpecIPOHelp.Style = HelpDT.Rows(0)("Style")
                SpecIPOHelp.Article = HelpDT.Rows(0)("Artno")
                SpecIPOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                SpecIPOHelp.Company = HelpDT.Rows(0)("Company")
                SpecIPOHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                SpecIPOHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                SpecIPOHelp.country = HelpDT.Rows(0)("Country")
                SpecIPOHelp.CountryID = HelpDT.Rows(0)("CountryID")
                SpecIPOHelp.Ret = True
            End If

        Catch ex As Exception
            ' The Catch does not touch Ret, so after a failure Ret keeps whatever value it had
            ' when the exception occurred.
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
End Namespace
