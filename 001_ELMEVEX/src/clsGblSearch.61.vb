' Two lookup routines that each fill the shared column arrays StrColName, StrColCap and
' StrColWidth and the shared query string HelpQry, open a help form, and after it closes read the
' chosen rows from the shared HelpDT table into a returned structure. The order matters: the
' arrays and HelpQry must be set before PopulateControls is called, and HelpDT is read only after
' the dialog closes. IPOHelp returns one booked order, while ProdProcessHelpMulti returns parallel
' arrays with one slot per selected production process. In both, Ret is set True only when rows
' were copied.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports Newtonsoft.Json

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Looks up booked orders in QryBookedOrders. StrCond is pasted straight after "Where 1 = 1",
    ''' so it must begin with " And ". If nothing is chosen, the default IPONO is returned with Ret
    ''' False.
    ''' </summary>
    Public Function IPOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "",
                         Optional ByVal blnChkBuyerLog As Boolean = False,
                         Optional ByVal blnWithCancel As Boolean = False,
                         Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As IPONO

        ' Each index must match the same column across all three arrays and the column order in
        ' HelpQry.
        ReDim StrColName(34)
        ReDim StrColCap(34)
        ReDim StrColWidth(34)

        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "JWPNO"
        StrColName(3) = "OurRefNo"
        StrColName(4) = "Orderno"
        StrColName(5) = "StyleNo"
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
        StrColName(31) = "ModelNo"
        StrColName(32) = "Bhouse_OrderId"

        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNo"
        StrColCap(2) = "JWPNo"
        StrColCap(3) = "OurRef. No"
        StrColCap(4) = "Orderno"
        StrColCap(5) = "Style"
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
        StrColCap(31) = "ModelNo"
        StrColCap(32) = "Bhouse_OrderId"

        ' A width of 0 hides a column in the grid, but its value is still returned, as Orderid is
        ' at the end of the method.
        StrColWidth(0) = 0
        StrColWidth(1) = 60
        StrColWidth(2) = 60
        StrColWidth(3) = 100
        StrColWidth(4) = 60
        StrColWidth(5) = 80
        StrColWidth(6) = 100
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 80

        ' The test is a case-insensitive substring match. For example, StrCond " And BuyerID = 12"
        ' becomes "... buyerid = 12", InStr is above 0, and the Buyer column is hidden.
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
        StrColWidth(31) = 50
        StrColWidth(32) = 0


        ' Dates are turned into dd/mm/yyyy text with style 103, but OrderDt is returned
        ' unconverted.
        HelpQry = " Select Orderid,Ipono,JWPNO,OurRefNo,Orderno,StyleNo,Convert(varchar(10),ShipDt,103)as ShipDt,ArtNo,Garment, " &
            " Season,Qty,Buyer,Company,GarmentId,SeasonID, " &
            " CompanyId,BuyerId,Country,CountryID, " &
            " OrderDt,Wdqty, " &
            " FabSpec,TrimSpec, GarmentType, " &
            " Convert(varchar(10),FabLockDt,103)as FabLockDt, Convert(varchar(10),TrimLockDt,103)as TrimLockDt, Convert(varchar(10),IpoDt,103) as IpoDt, " &
            " PropSpec,Exchange,Curr,CostNo,ModelNo,Bhouse_OrderId " &
            " From QryBookedOrders " &
            " Where 1 = 1 " & StrCond

        If blnChkBuyerLog Then
            ' strBuyerIds is appended directly after "in", so it must already be a bracketed list
            ' such as "(3,7)".
            HelpQry = HelpQry & " And BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog = True Then
                ' The user filter applies only on top of the buyer filter, never on its own.
                HelpQry = HelpQry + " And UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        If blnWithCancel Then
            HelpQry = HelpQry & " And Cancelled ='N'"
        End If

        If blnWithClose Then
            HelpQry = HelpQry & " And Closed ='N'"
        End If

        ' Ordering goes last, after every optional filter, so the newest IPO numbers come first.
        HelpQry = HelpQry & " Order by Ipono Desc"

        Dim ipoRec As IPONO
        Dim f As New frmHelp
        With f
            ' The label is shown only for buyer-filtered lookups. Its text changes only when the
            ' per-user filter is also active; otherwise it keeps the form's own text.
            If blnChkBuyerLog Then
                .lblLog.Visible = True
                If gblUserDet.blnBuyerlog = True Then
                    .lblLog.Text = "Buyer+User Loged Help"
                End If
            Else
                .lblLog.Visible = False
            End If

            ' The dialog opens only when PopulateControls returns True; otherwise HelpDT is read
            ' as it stands.
            If .PopulateControls(lngColIndex, "IPO Selection", 1, Trim(StrDeftext), True) Then
                .ShowDialog()
            End If
        End With
        f.Dispose()

        Try

            ' A nonzero row count counts as True. Only the first row is used, even if several
            ' exist.
            If HelpDT.Rows.Count Then
                With ipoRec
                    ' Fields read without Val or Trim take the cell value as is. A DBNull in one
                    ' of them throws, and the Catch below then returns ipoRec partly filled with
                    ' Ret still False.
                    .Orderid = HelpDT.Rows(0)("Orderid")
                    .Ipono = HelpDT.Rows(0)("Ipono")
                    .JWPNo = HelpDT.Rows(0)("JWPNo")
                    .OurRefNo = HelpDT.Rows(0)("OurRefNo")
                    .OrderNo = HelpDT.Rows(0)("Orderno")
                    .Style = HelpDT.Rows(0)("StyleNo")
                    .Article = HelpDT.Rows(0)("Artno")
                    .Garment = HelpDT.Rows(0)("Garment")
                    .Season = HelpDT.Rows(0)("Season")
                    .SeasonID = Val(HelpDT.Rows(0)("SeasonId"))
                    .Qty = HelpDT.Rows(0)("Qty")
                    .Buyer = HelpDT.Rows(0)("Buyer")
                    .Company = HelpDT.Rows(0)("Company")
                    .GarmentId = HelpDT.Rows(0)("GarmentID")
                    .CompanyID = HelpDT.Rows(0)("CompanyID")
                    .BuyerID = HelpDT.Rows(0)("BuyerID")
                    .country = HelpDT.Rows(0)("Country")
                    .CountryID = HelpDT.Rows(0)("CountryID")
                    .OrderDt = HelpDT.Rows(0)("OrderDt")
                    .WoQty = HelpDT.Rows(0)("Wdqty")
                    .FabSpec = HelpDT.Rows(0)("FabSpec")
                    .TrimSpec = HelpDT.Rows(0)("TrimSpec")
                    .GarmentType = HelpDT.Rows(0)("GarmentType")
                    .FLockDt = HelpDT.Rows(0)("FabLockDt")
                    .TLockDt = HelpDT.Rows(0)("TrimLockDt")
                    .IPODt = HelpDT.Rows(0)("IpoDt")
                    .ShipDt = HelpDT.Rows(0)("ShipDt")
                    .PropSpec = HelpDT.Rows(0)("PropSpec")
                    ' Val turns a non-numeric or empty exchange rate into 0 instead of failing.
                    .ExRate = Val(HelpDT.Rows(0)("exchange"))
                    .Curr = Trim(HelpDT.Rows(0)("Curr"))
                    .CostNo = Val(HelpDT.Rows(0)("Costno"))
                    .ModelNo = Trim(HelpDT.Rows(0)("ModelNo"))
                    .Bhouse_OrderId = Val(HelpDT.Rows(0)("Bhouse_OrderId"))
                    .Ret = True
                End With
            End If

        Catch ex As Exception
            ' The error is only shown, and execution falls through to return whatever was filled.
            MsgBox(ex.ToString)
        End Try

        Return (ipoRec)
    End Function

    ''' <summary>
    ''' Multi-select lookup of production processes. strProcessID is a comma list to exclude, e.g.
    ''' "3,5" adds " And ProdProcessId Not in (3,5)". StrSerCond is appended unchanged and must
    ''' begin with " And ".
    ''' </summary>
    Public Function ProdProcessHelpMulti(Optional ByVal StrDefText As String = "",
        Optional ByVal strProcessID As String = "", Optional ByVal StrSerCond As String = "") As ProdProcessTypeMulti
        '************************************
        ' Search procedure for Production Process
        '
        '************************************

        ReDim StrColName(2)
        ' This resizes to three columns, replacing whatever the previous lookup left in these
        ' shared arrays.
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        Dim ProdProcessType As ProdProcessTypeMulti
        Dim StrCond As String = ""

        StrColName(0) = "ProdName"
        StrColName(1) = "ProdProcessID"
        StrColName(2) = "ProdPurchase"

        StrColCap(0) = "Production Name"
        StrColCap(1) = "Process Id"
        StrColCap(2) = "ProdPurchase"

        ' Only the process name is visible, while the id and the purchase flag travel hidden with
        ' each row.
        StrColWidth(0) = 520
        StrColWidth(1) = 0
        StrColWidth(2) = 0

        If Trim(strProcessID) <> "" Then StrCond &= " And ProdProcessId Not in (" & Trim(strProcessID) & ")"
        StrCond &= StrSerCond
        HelpQry = " Select ProdName,ProdProcessId, ProdPurchase From  tblProdProcessMst  Where 1=1 " & StrCond & " Order by ProdProcessID "

        ' The multi-select form is used here, so HelpDT may hold several chosen rows.
        Dim f As New frmHelpmulti
        With f
            If .PopulateControls(0, "Production  Process Help", 1, Trim(StrDefText)) Then
                .ShowDialog()
            End If
        End With
        f.Dispose()

        Try

            If HelpDT.Rows.Count Then
                Dim LastId As Integer
                ' The arrays are sized to the selection: 3 chosen rows give LastId 2 and indices 0
                ' to 2.
                LastId = HelpDT.Rows.Count - 1

                ReDim ProdProcessType.ProdProcessId(LastId)
                ReDim ProdProcessType.ProdName(LastId)
                ReDim ProdProcessType.ProdPurchase(LastId)

                For i As Integer = 0 To LastId
                    With ProdProcessType
                        .ProdName(i) = Trim(HelpDT.Rows(i)("ProdName"))
                        ' All three arrays are filled at the same index, so position i describes
                        ' one process across all of them.
                        .ProdProcessId(i) = Val(HelpDT.Rows(i)("ProdProcessId"))
                        .ProdPurchase(i) = Trim(HelpDT.Rows(i)("ProdPurchase"))
                    End With
                Next

                ' Ret becomes True only after every row has copied without error.
                ProdProcessType.Ret = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return (ProdProcessType)
    End Function

End Class
End Namespace
