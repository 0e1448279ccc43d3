' Shows order and task pick-lists and hands the user's choice back to the caller as typed results.
' Each method follows the same sequence: fill the shared column arrays StrColName, StrColCap and
' StrColWidth, build the SQL text in HelpQry, show a help form, then read the rows found in HelpDT
' once the dialog has closed. The arrays and HelpQry are set before PopulateControls is called,
' and HelpDT is the only source of the returned values, so this order has to be kept. IPOHelpMulti
' and TrackHelpMulti use frmHelpmulti and return one array entry per row, while IPOStyleHelp uses
' frmHelp and returns only the first row.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.SqlClient
Imports System
Namespace ELMEVEX
Partial Public Class clsGblSearch
#Region "IPO"
#Region "IPO MULTIpleS"


    ''' <summary>
    ''' Lets the user pick several IPO rows from QryBookedOrders and returns them as parallel arrays
    ''' in an IPONOMulti, where index i of every array describes the same row.
    ''' </summary>
    Public Function IPOHelpMulti(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As IPONOMulti

        ' ReDim to 30 gives indices 0 to 30, one slot for each of the 31 query columns. It also
        ' discards any column settings left in these shared arrays by an earlier help call.
        ReDim StrColName(30)
        ReDim StrColCap(30)
        ReDim StrColWidth(30)
        StrColName(0) = "Ipono"
        StrColName(1) = "Orderid"
        StrColName(2) = "Orderno"
        StrColName(3) = "Style"
        StrColName(4) = "Jwpno"
        StrColName(5) = "OurRefno"
        StrColName(6) = "ShipDt"
        StrColName(7) = "ArtNo"
        StrColName(8) = "Garment"
        StrColName(9) = "Season"
        StrColName(10) = "Qty"
        StrColName(11) = "Buyer"
        StrColName(12) = "Company"
        StrColName(13) = "GarmentID"
        StrColName(14) = "SeasonID"
        StrColName(15) = "CompanyID"
        StrColName(16) = "BuyerID"
        StrColName(17) = "Country"
        StrColName(18) = "CountryID"
        StrColName(19) = "OrderDT"
        StrColName(20) = "WdQty"
        StrColName(21) = "FabSpec"
        StrColName(22) = "TrimSpec"
        StrColName(23) = "GarmentType"
        StrColName(24) = "FabLockDt"
        StrColName(25) = "TrimLockDt"
        StrColName(26) = "IpoDt"
        StrColName(27) = "PropSpec"
        StrColName(28) = "Exchange"
        StrColName(29) = "Curr"
        StrColName(30) = "CostNo"


        StrColCap(0) = "IpoNo"
        StrColCap(1) = "Orderid"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Style"
        StrColCap(4) = "Jwpno"
        StrColCap(5) = "OurRef. NO"
        StrColCap(6) = "ShipDt"
        StrColCap(7) = "Article. No"
        StrColCap(8) = "Garment"
        StrColCap(9) = "Season"
        StrColCap(10) = "Qty"
        StrColCap(11) = "Buyer"
        StrColCap(12) = "Company"
        StrColCap(13) = "GarmentID"
        StrColCap(14) = "SeasonID"
        StrColCap(15) = "CompanyID"
        StrColCap(16) = "BuyerID"
        StrColCap(17) = "Country"
        StrColCap(18) = "CountryID"
        StrColCap(19) = "OrderDt"
        StrColCap(20) = "WoQty"
        StrColCap(21) = "FabSpec"
        StrColCap(22) = "TrimSpec"
        StrColCap(23) = "GarmentType"
        StrColCap(24) = "FabLockDt"
        StrColCap(25) = "TrimLockDt"
        StrColCap(26) = "IpoDt"
        StrColCap(27) = "PropSpec"
        StrColCap(28) = "Exchange"
        StrColCap(29) = "Curr"
        StrColCap(30) = "CostNo"

        StrColWidth(0) = 60
        ' Orderid gets a zero width but stays in the query and in HelpDT, so it can still be
        ' copied into the result below.
        StrColWidth(1) = 0
        StrColWidth(2) = 60
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        ' The Buyer column gets zero width when the caller's condition already filters on buyer.
        ' For example, StrCond " And BuyerId = 5" lowercases to text containing "buyerid", so
        ' width 11 becomes 0. The check is a plain substring test, so any mention of buyerid in
        ' StrCond has this effect.
        If InStr(LCase(StrCond), "buyerid") > 0 Then
            StrColWidth(11) = 0
        Else
            StrColWidth(11) = 100
        End If
        If InStr(LCase(StrCond), "companyid") > 0 Then
            StrColWidth(12) = 0
        Else
            StrColWidth(12) = 100
        End If

        ' Columns 13 to 30 are zero width but are still selected, because the copy loop reads
        ' every one of them from HelpDT.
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
        StrColWidth(30) = 0

        ' Style 103 of Convert turns ShipDt, FabLockDt, TrimLockDt and IpoDt into day/month/year
        ' text of at most 10 characters, so they reach the result as strings. OrderDt is not
        ' converted. "Where 1 = 1" lets each later filter start with " And" whether or not an
        ' earlier one was added.
        HelpQry = " Select Ipono,Orderid,Orderno,Style,jwpno,OurRefNo,Convert(varchar(10),ShipDt,103)as ShipDt,ArtNo,Garment, " & _
                  " Season,Qty, Buyer, Company,GarmentId,SeasonID, " & _
                  " CompanyId,BuyerId,Country,CountryID,  " & _
                  " OrderDt,Wdqty, " & _
                  " FabSpec,TrimSpec, GarmentType, " & _
                  " Convert(varchar(10),FabLockDt,103)as FabLockDt, Convert(varchar(10),TrimLockDt,103)as TrimLockDt, Convert(varchar(10),IpoDt,103) as IpoDt, " & _
                  " PropSpec,Exchange,Curr,CostNo " & _
                  " From QryBookedOrders O " & _
                  " Where 1 = 1 "

        If blnChkBuyerLog = True Then
            ' strBuyerIds is pasted in directly after "in", so it must already be a bracketed list
            ' in SQL form.
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                ' Val turns the stored user id into a number, so the value is written without
                ' quotes.
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        ' Each flag adds its filter only when True. When False, rows are not filtered on that
        ' column at all, so cancelled and closed rows are included too.
        If blnWithCancel = True Then HelpQry = HelpQry & " And Cancelled ='N'"
        If blnWithClose = True Then HelpQry = HelpQry & " And Closed ='N'"


        ' StrCond is added word for word after the built-in filters and before Order by, so it
        ' must begin with a space and "And". For example, " And CompanyId = 3" gives "... Where 1
        ' = 1 And Cancelled ='N' And CompanyId = 3 Order by Ipono Desc".
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & StrCond
        End If
        HelpQry = HelpQry & " Order by Ipono Desc"
        Dim ret As New IPONOMulti

        Dim Fhelp As New frmHelpmulti
        ' The label only shows whether the list was narrowed by the buyer login. Its text changes
        ' only when the user-level filter was also added.
        If blnChkBuyerLog = True Then
            Fhelp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                Fhelp.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            Fhelp.lblLog.Visible = False
        End If
        ' The dialog is shown only when PopulateControls returns True. Either way, HelpDT is read
        ' afterwards.
        If Fhelp.PopulateControls(0, "IPO Selection", 1, Trim(StrDeftext)) = True Then
            Fhelp.ShowDialog()
        End If
        ' The form is disposed before the result is built, so every returned value comes from
        ' HelpDT and none from the form's controls.
        Fhelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim RowCnt As Integer
                Dim intCnt As Integer
                ' intCnt is the last index, not the count. With 3 rows, intCnt is 2 and each ReDim
                ' below gives indices 0 to 2.
                intCnt = HelpDT.Rows.Count - 1
                ReDim ret.Orderid(intCnt)
                ReDim ret.Ipono(intCnt)
                ReDim ret.OrderNo(intCnt)
                ReDim ret.Style(intCnt)
                ReDim ret.Article(intCnt)
                ReDim ret.Garment(intCnt)
                ReDim ret.Season(intCnt)
                ReDim ret.Qty(intCnt)
                ReDim ret.Buyer(intCnt)
                ReDim ret.Company(intCnt)
                ReDim ret.GarmentId(intCnt)
                ReDim ret.SeasonID(intCnt)
                ReDim ret.CompanyID(intCnt)
                ReDim ret.BuyerID(intCnt)
                ReDim ret.country(intCnt)
                ReDim ret.CountryID(intCnt)
                ReDim ret.OrderDt(intCnt)
                ReDim ret.WoQty(intCnt)
                ReDim ret.FabSpec(intCnt)
                ReDim ret.TrimSpec(intCnt)
                ReDim ret.GarmentType(intCnt)
                ReDim ret.FLockDt(intCnt)
                ReDim ret.TLockDt(intCnt)
                ReDim ret.IPODt(intCnt)
                ReDim ret.ShipDt(intCnt)
                ReDim ret.PropSpec(intCnt)
                ReDim ret.ExRate(intCnt)
                ReDim ret.Curr(intCnt)
                ReDim ret.CostNo(intCnt)
                ReDim ret.Jwpno(intCnt)
                ReDim ret.OurRefNo(intCnt)
                ' Some result fields are named differently from their columns: Artno goes to
                ' Article, Wdqty to WoQty, FabLockDt to FLockDt, TrimLockDt to TLockDt and
                ' exchange to ExRate.
                For RowCnt = 0 To intCnt
                    ret.Orderid(RowCnt) = HelpDT.Rows(RowCnt).Item("Orderid")
                    ret.Ipono(RowCnt) = HelpDT.Rows(RowCnt).Item("Ipono")
                    ret.OrderNo(RowCnt) = HelpDT.Rows(RowCnt).Item("Orderno")
                    ret.Style(RowCnt) = HelpDT.Rows(RowCnt).Item("Style")
                    ret.Article(RowCnt) = HelpDT.Rows(RowCnt).Item("Artno")
                    ret.Garment(RowCnt) = HelpDT.Rows(RowCnt).Item("Garment")
                    ret.Season(RowCnt) = HelpDT.Rows(RowCnt).Item("Season")
                    ret.Qty(RowCnt) = HelpDT.Rows(RowCnt).Item("Qty")
                    ret.Buyer(RowCnt) = HelpDT.Rows(RowCnt).Item("Buyer")
                    ret.Company(RowCnt) = HelpDT.Rows(RowCnt).Item("Company")
                    ret.GarmentId(RowCnt) = HelpDT.Rows(RowCnt).Item("GarmentID")
                    ret.SeasonID(RowCnt) = HelpDT.Rows(RowCnt).Item("SeasonID")
                    ret.CompanyID(RowCnt) = HelpDT.Rows(RowCnt).Item("CompanyID")
                    ret.BuyerID(RowCnt) = HelpDT.Rows(RowCnt).Item("BuyerID")
                    ret.country(RowCnt) = HelpDT.Rows(RowCnt).Item("Country")
                    ret.CountryID(RowCnt) = HelpDT.Rows(RowCnt).Item("CountryID")
                    ret.OrderDt(RowCnt) = HelpDT.Rows(RowCnt).Item("OrderDt")
                    ret.WoQty(RowCnt) = HelpDT.Rows(RowCnt).Item("Wdqty")
                    ret.FabSpec(RowCnt) = HelpDT.Rows(RowCnt).Item("FabSpec")
                    ret.TrimSpec(RowCnt) = HelpDT.Rows(RowCnt).Item("TrimSpec")
                    ret.GarmentType(RowCnt) = HelpDT.Rows(RowCnt).Item("GarmentType")
                    ret.FLockDt(RowCnt) = HelpDT.Rows(RowCnt).Item("FabLockDt")
                    ret.TLockDt(RowCnt) = HelpDT.Rows(RowCnt).Item("TrimLockDt")
                    ret.IPODt(RowCnt) = HelpDT.Rows(RowCnt).Item("IpoDt")
                    ret.ShipDt(RowCnt) = HelpDT.Rows(RowCnt).Item("ShipDt")
                    ret.PropSpec(RowCnt) = HelpDT.Rows(RowCnt).Item("PropSpec")
                    ' Val yields 0 when the exchange or cost text does not start with a number.
                    ' Trim removes padding from the text fields that are trimmed.
                    ret.ExRate(RowCnt) = Val(HelpDT.Rows(RowCnt).Item("exchange"))
                    ret.Curr(RowCnt) = Trim(HelpDT.Rows(RowCnt).Item("Curr"))
                    ret.CostNo(RowCnt) = Val(HelpDT.Rows(RowCnt).Item("Costno"))
                    ret.Jwpno(RowCnt) = Trim(HelpDT.Rows(RowCnt).Item("Jwpno"))
                    ret.OurRefNo(RowCnt) = Trim(HelpDT.Rows(RowCnt).Item("OurRefNo"))
                Next
                ' Ret is set to True only when at least one row was copied. With an empty HelpDT,
                ' ret is returned just as New created it.
                ret.Ret = True
            End If
        Catch ex As Exception
            ' A failure while copying, such as a column that cannot be assigned to its field, is
            ' shown in a message box. ret is then returned with the rows filled so far and with
            ' Ret not set by this method.
            MsgBox(ex.ToString)
        End Try
        Return ret
    End Function

#End Region

#Region "TASK MULTIPLES"

    ''' <summary>
    ''' Lets the user pick several tasks and returns their names and ids as parallel arrays in a
    ''' TrackMulti. StrDeftext, StrType and StrGroup shape the list.
    ''' </summary>
    Public Function TrackHelpMulti(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1, Optional ByVal StrType As String = "", Optional ByVal StrGroup As String = "") As TrackMulti

        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "TrackName"
        StrColName(1) = "TrackID"


        StrColCap(0) = "Status Name"
        StrColCap(1) = "Track ID"


        ' Only the task name is given width, and TrackID is carried at zero width so it can be
        ' read back from HelpDT.
        StrColWidth(0) = 400
        StrColWidth(1) = 0

        ' Giving either a type or a group switches to the query that also joins tblTrackAssign.
        ' When both are given, both filters are added together with "and".
        If Len(StrType) > 0 Or Len(StrGroup) > 0 Then
            HelpQry = "Select  Distinct M.TrackName,M.TrackId  from  tblCPHdr H,tblCPDtl D,tblTrackAssign as A,TblTrackMst M,tblCPUserDtl U,tblUserMst UM " & _
                        " Where D.TANo = H.TANO And M.TrackId = D.TrackId and A.TrackId=M.TrackId  and U.TaNo = D.TaNo and U.TaNo = H.TaNo and  Um.UserId  = U.UserId "
            If Len(StrGroup) > 0 Then
                ' Doubling each single quote keeps the value inside its SQL literal. For example,
                ' Men's becomes Men''s.
                HelpQry = HelpQry & " and A.TemplateGroup='" & Replace(StrGroup, "'", "''") & "'"
            End If
            If Len(StrType) > 0 Then
                HelpQry = HelpQry & " and A.Type='" & Replace(StrType, "'", "''") & "'"
            End If
        Else
            ' Without a type or group there is no assignment join. Distinct still collapses a task
            ' that appears on several plan lines or for several users into one row.
            HelpQry = "Select  Distinct M.TrackName,M.TrackId  from  tblCPHdr H,tblCPDtl D,TblTrackMst M,tblCPUserDtl U,tblUserMst UM " & _
                 " Where D.TANo = H.TANO And M.TrackId = D.TrackId  and U.TaNo = D.TaNo and U.TaNo = H.TaNo and  Um.UserId  = U.UserId "
        End If
        ' The list is sorted by task id, not by name.
        HelpQry = HelpQry & " Order by M.TrackId "
        Dim ret As New TrackMulti
        Dim Fhelp As New frmHelpmulti
        If Fhelp.PopulateControls(0, "Task List", 1, Trim(StrDeftext)) = True Then
            Fhelp.ShowDialog()
        End If
        Fhelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim intCnt As Integer
                Dim RowCnt As Integer
                intCnt = HelpDT.Rows.Count - 1
                ReDim ret.TrackName(intCnt)
                ReDim ret.TrackId(intCnt)

                ' Row i of HelpDT fills index i of both arrays, so a name and its id always share
                ' an index.
                For RowCnt = 0 To intCnt
                    ret.TrackName(RowCnt) = HelpDT.Rows(RowCnt).Item("TrackName")
                    ret.TrackId(RowCnt) = HelpDT.Rows(RowCnt).Item("TrackId")
                Next
                ret.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ret
    End Function
#End Region
#End Region


    ''' <summary>
    ''' Lets the user pick one IPO and style combination and returns it as an IPONO holding the
    ''' grouped order data for that combination.
    ''' </summary>
    Public Function IPOStyleHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False) As IPONO

        ReDim StrColName(28)
        ReDim StrColCap(28)
        ReDim StrColWidth(28)
        StrColName(0) = "IPONO"
        StrColName(1) = "Style"
        StrColName(2) = "ArtNo"
        StrColName(3) = "OrderID"
        StrColName(4) = "OrderNo"
        StrColName(5) = "company"
        StrColName(6) = "companyID"
        StrColName(7) = "Buyer"
        StrColName(8) = "BuyerID"
        StrColName(9) = "Garment"
        StrColName(10) = "GarmentId"
        StrColName(11) = "country"
        StrColName(12) = "CountryID"
        StrColName(13) = "Season"
        StrColName(14) = "SeasonId"
        StrColName(15) = "Curr"
        StrColName(16) = "Exchange"
        StrColName(17) = "Qty"


        StrColCap(0) = "IPONO"
        StrColCap(1) = "Style"
        StrColCap(2) = "Article. No"
        StrColCap(3) = "OrderID"
        StrColCap(4) = "OrderNo"
        StrColCap(5) = "Company"
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Buyer"
        StrColCap(8) = "BuyerID"
        StrColCap(9) = "Garment"
        StrColCap(10) = "GarmentID"
        StrColCap(11) = "Country"
        StrColCap(12) = "CountryID"
        StrColCap(13) = "Season"
        StrColCap(14) = "SeasonID"
        StrColCap(15) = "curr"
        StrColCap(16) = "Ex.Rate"
        StrColCap(17) = "Qty"


        StrColWidth(0) = 60
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0


        ' Each IPO, style and article group is reduced to one row: Max(OrderID) keeps the highest
        ' order id, Sum(Qty) adds the quantities, and OrderNo, Season and SeasonID are fixed as
        ' empty text or 0. So the returned OrderNo and Season are always blank.
        HelpQry = " Select" & _
                    " distinct IPONO,Style,artNo,Max(OrderID) as OrderID,'' as OrderNo," & _
                  " Company,CompanyID,Buyer,BuyerID,Garment,GarmentID,Country,CountryID,'' As Season,0 as SeasonID, " & _
                    " curr, Exchange,Sum(Qty) as Qty " & _
                    " from QrybookedORders " & _
                    " Where 1 = 1 "
        If blnChkBuyerLog = True Then
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                HelpQry = HelpQry & " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        If blnWithCancel = True Then HelpQry = HelpQry & " And Cancelled ='N'"
        If blnWithClose = True Then HelpQry = HelpQry & " And Closed ='N'"


        ' StrCond is added before Group by, so it filters single order rows before they are
        ' summed. It must start with a space and "And".
        If Len(StrCond) > 0 Then
            HelpQry = HelpQry & StrCond
        End If
        ' Every column selected without an aggregate must appear here. The literal columns
        ' OrderNo, Season and SeasonID do not need to.
        HelpQry = HelpQry & " Group by IPONO,Style,Company,CompanyID,Buyer,BuyerID,ArtNo,Country,CountryID,Garment,GarmentID,Curr,Exchange "
        HelpQry = HelpQry & " Order by Ipono Desc"
        Dim ret As New IPONO

        Dim Fhelp As New frmHelp
        If blnChkBuyerLog = True Then
            Fhelp.lblLog.Visible = True
            If gblUserDet.blnBuyerlog = True Then
                Fhelp.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            Fhelp.lblLog.Visible = False
        End If
        If Fhelp.PopulateControls(0, "IPO Selection", 1, Trim(StrDeftext), True) = True Then
            Fhelp.ShowDialog()
        End If
        Fhelp.Dispose()
        Try
            ' Only the first row of HelpDT is read, so at most one selection is returned even if
            ' HelpDT holds more rows.
            If HelpDT.Rows.Count <> 0 Then
                ret.Orderid = HelpDT.Rows(0).Item("Orderid")
                ret.Ipono = HelpDT.Rows(0).Item("Ipono")
                ret.OrderNo = HelpDT.Rows(0).Item("Orderno")
                ret.Style = HelpDT.Rows(0).Item("Style")
                ret.Article = HelpDT.Rows(0).Item("Artno")
                ret.Garment = HelpDT.Rows(0).Item("Garment")
                ret.Season = HelpDT.Rows(0).Item("Season")
                ret.Buyer = HelpDT.Rows(0).Item("Buyer")
                ret.Company = HelpDT.Rows(0).Item("Company")
                ret.GarmentId = HelpDT.Rows(0).Item("GarmentID")
                ret.SeasonID = HelpDT.Rows(0).Item("SeasonID")
                ret.CompanyID = HelpDT.Rows(0).Item("CompanyID")
                ret.BuyerID = HelpDT.Rows(0).Item("BuyerID")
                ret.country = HelpDT.Rows(0).Item("Country")
                ret.CountryID = HelpDT.Rows(0).Item("CountryID")
                ret.ExRate = Val(HelpDT.Rows(0).Item("exchange"))
                ret.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                ' Qty holds the summed quantity of the whole group, and Val gives 0 if the value
                ' cannot be read as a number.
                ret.Qty = Val(HelpDT.Rows(0).Item("Qty"))
                ret.Ret = True
            End If
        Catch ex As Exception
            ' On an error the message is shown, and ret is returned with whichever fields were set
            ' before the failure, without Ret set by this method.
            MsgBox(ex.ToString)
        End Try
        Return ret
    End Function

End Class
End Namespace
