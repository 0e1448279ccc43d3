' Runs three lookup dialogs: one for shipment order lines, one for sample size programs and one
' for budgets. Each function fills the shared arrays StrColName, StrColCap and StrColWidth and the
' shared query text HelpQry. It then opens a frmHelp dialog and, once the dialog closes, copies
' the first row of the shared HelpDT table into a typed result. The arrays and HelpQry must be set
' before PopulateControls is called, and each help call overwrites what the previous one left
' there. The caller's StrCond text is spliced into each WHERE clause just before ORDER BY.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Returns the chosen order line as a ShipIpoNoType; Ret becomes True only when HelpDT has a
    ''' row and every field converts without an exception.
    ''' </summary>
    Public Function ShipIpoHelp(ByVal DefText As String, ByVal StrCond As String) As ShipIpoNoType
        ' The three arrays are parallel, so index i of each gives the name, caption and width of
        ' the i-th SELECT column. ReDim with 25 makes 26 slots; 0 to 24 are filled here.
        ReDim StrColName(25), StrColCap(25), StrColWidth(25)
        StrColName(0) = "IpoNo" : StrColName(1) = "OrderNo" : StrColName(2) = "OrderID" : StrColName(3) = "Style" : StrColName(4) = "ColorId" : StrColName(5) = "Color" : StrColName(6) = "Country" : StrColName(7) = "CountryID" : StrColName(8) = "Dest"
        StrColName(9) = "ShipMode" : StrColName(10) = "Curr" : StrColName(11) = "OrderQty" : StrColName(12) = "AlShipQty" : StrColName(13) = "ShipQty" : StrColName(14) = "BalQty" : StrColName(15) = "Unit" : StrColName(16) = "Rate" : StrColName(17) = "Amount" : StrColName(18) = "ShipType"
        StrColName(19) = "Remarks" : StrColName(20) = "SlNo" : StrColName(21) = "ID" : StrColName(22) = "CancelQty" : StrColName(23) = "OrderDt" : StrColName(24) = "ShipDt"
        StrColCap(0) = "IpoNo" : StrColCap(1) = "OrderNo" : StrColCap(2) = "OrderID" : StrColCap(3) = "Style" : StrColCap(4) = "ColorId" : StrColCap(5) = "Color" : StrColCap(6) = "Country" : StrColCap(7) = "CountryID" : StrColCap(8) = "Dest"
        StrColCap(9) = "ShipMode" : StrColCap(10) = "Curr" : StrColCap(11) = "OrdQty" : StrColCap(12) = "AlShipQty" : StrColCap(13) = "ShipQty" : StrColCap(14) = "BalQty" : StrColCap(15) = "Unit" : StrColCap(16) = "Rate" : StrColCap(17) = "Amount" : StrColCap(18) = "ShipType"
        StrColCap(19) = "Remarks" : StrColCap(20) = "SlNo" : StrColCap(21) = "ID" : StrColCap(22) = "CancelQty" : StrColCap(23) = "OrderDt" : StrColCap(24) = "ShipDt"
        ' Only IpoNo, OrderNo, Style, Color, Country and OrderQty get width 100; every other
        ' column has width 0 but is still read back into the result below.
        StrColWidth(0) = 100 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 100 : StrColWidth(6) = 100 : StrColWidth(7) = 0 : StrColWidth(8) = 0
        StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 100 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0
        StrColWidth(19) = 0 : StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0 : StrColWidth(24) = 0
        ' BalQty is the part neither shipped nor cancelled: for Qty 500, ShipQty 200 and CancelQty
        ' 50 it is 500-(200+50)=250. ShipQty, Amount, SLNO, ShipType and Remarks are fixed
        ' literals, not stored data. Style joins StyleNo and ArtNo with a slash. Convert style 103
        ' gives dd/mm/yyyy text. Non-empty StrCond follows the last join condition, so it must
        ' begin with a connector such as And.
        HelpQry = " SElect O.IpoNo,O.OrderNo,O.OrderID,OH.StyleNo+'/'+O.ArtNo as Style, CM.ColorId,Rtrim(CM.ColorCode)+'-'+CM.ColorDesc as Color" & _
                  ",C.country,c.countryId,O.Dest,O.ShipMode,O.Curr,A.OrderQty, " & _
                  " A.ShipQty as AlShipQty,0 as ShipQty,(A.Qty-(A.ShipQty+A.CancelQty)) as BalQty,O.Unit,O.Rate, " & _
                  " 0 as Amount,'Full' as ShipType,'' as Remarks,0 as SLNO,A.ID,A.CancelQty, " & _
                  " Convert(Varchar(10),O.OrderDt,103) as OrderDt,Convert(Varchar(10),O.ShipDt,103) as ShipDt " & _
                  " from tblOrderDtl O,tblOrderHdr as OH,tblAssortHdr A,tblCountryMst C,tblColorMst as CM " & _
                  " Where A.ColorId=CM.ColorId and O.OrderID=A.OrderID And O.countryID=c.CountryID and OH.IpoNo=O.IpoNo " & StrCond & _
                  " Order by O.OrderID Desc"
        Dim RetStruct As ShipIpoNoType
        Dim Frmobj As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. The form is disposed in
        ' either case, and HelpDT is read afterwards regardless.
        If Frmobj.PopulateControls(0, "Order Help", 1, Trim(DefText), True) = True Then
            Frmobj.ShowDialog()
        End If
        Frmobj.Dispose()
        Try
            ' With no rows, RetStruct is returned as declared, and Ret is never set to True.
            If HelpDT.Rows.Count <> 0 Then
                ' Item(0) is IpoNo by position. Trim(x & "") turns a null column into an empty
                ' string; columns read without & "" go straight to Trim or Val.
                RetStruct.Ret = True : RetStruct.IpoNo = Val(HelpDT.Rows(0).Item(0)) : RetStruct.OrderNo = Trim(HelpDT.Rows(0).Item("ORderNO")) : RetStruct.OrderId = Val(HelpDT.Rows(0).Item("OrderID")) : RetStruct.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                RetStruct.colorId = Trim(HelpDT.Rows(0).Item("ColorId")) : RetStruct.color = Trim(HelpDT.Rows(0).Item("Color")) : RetStruct.Country = Trim(HelpDT.Rows(0).Item("Country")) : RetStruct.countryId = Val(HelpDT.Rows(0).Item("CountryID"))
                RetStruct.Dest = Trim(HelpDT.Rows(0).Item("Dest") & "") : RetStruct.Mode = Trim(HelpDT.Rows(0).Item("ShipMode")) : RetStruct.curr = Trim(HelpDT.Rows(0).Item("Curr")) : RetStruct.OrdQTy = Val(HelpDT.Rows(0).Item("OrderQty"))
                RetStruct.AlShipQty = Val(HelpDT.Rows(0).Item("alShipQty")) : RetStruct.ShipQty = Val(HelpDT.Rows(0).Item("ShipQty")) : RetStruct.BalQty = Val(HelpDT.Rows(0).Item("BalQty")) : RetStruct.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                RetStruct.Rate = Val(HelpDT.Rows(0).Item("rate")) : RetStruct.Amount = Val(HelpDT.Rows(0).Item("Amount")) : RetStruct.Shiptype = Trim(HelpDT.Rows(0).Item("ShipType")) : RetStruct.Remarks = Trim(HelpDT.Rows(0).Item("Remarks"))
                RetStruct.slno = Val(HelpDT.Rows(0).Item("SlNo")) : RetStruct.ID = Val(HelpDT.Rows(0).Item("ID")) : RetStruct.CancelQty = Val(HelpDT.Rows(0).Item("CancelQty"))
                RetStruct.OrderDate = Trim(HelpDT.Rows(0).Item("OrderDt")) : RetStruct.ShipDate = Trim(HelpDT.Rows(0).Item("ShipDt"))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing conversion keep their values; only Ret is reset,
            ' so callers should test Ret before using any field.
            RetStruct.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return RetStruct
    End Function
    ''' <summary>
    ''' Returns the chosen sample size program as a SampSizeType, following the same fill, show and
    ''' read sequence as ShipIpoHelp.
    ''' </summary>
    Public Function SampleSizeHelp(ByVal DefText As String, ByVal StrCond As String) As SampSizeType
        ' Only slots 0 to 10 of the 21 are filled.
        ReDim StrColName(20), StrColCap(20), StrColWidth(20)
        ' Slot 0 keeps the s. table alias, while the query returns that column as ProgID and the
        ' caption shows ProgNo.
        StrColName(0) = "s.ProgID" : StrColName(1) = "EntryDt" : StrColName(2) = "SamplesNo" : StrColName(3) = "SampNo" : StrColName(4) = "SampDt" : StrColName(5) = "JobNo" : StrColName(6) = "JobDt" : StrColName(7) = "Buyer" : StrColName(8) = "BuyerID" : StrColName(9) = "OrderNo" : StrColName(10) = "Style"
        StrColCap(0) = "ProgNo" : StrColCap(1) = "EntryDt" : StrColCap(2) = "SamplesNo" : StrColCap(3) = "SampNo" : StrColCap(4) = "Sampdt" : StrColCap(5) = "JobNo" : StrColCap(6) = "JobDt" : StrColCap(7) = "Buyer" : StrColCap(8) = "BuyerID" : StrColCap(9) = "OrderNo" : StrColCap(10) = "Style"
        ' EntryDt and BuyerID are the only zero-width columns here.
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 100 : StrColWidth(3) = 50 : StrColWidth(4) = 100 : StrColWidth(5) = 50 : StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 100 : StrColWidth(10) = 100
        ' Each size header S is matched to its sample header H by SampNo, and H to its buyer B by
        ' BuyerID; results list the highest ProgID first.
        HelpQry = " Select s.ProgID,Convert(Varchar(10),s.EntryDt,103) as EntryDt, H.SamplesNo,S.SampNo,convert(varchar(10),H.SampDate,103)as SampDt,S.JobNo, " & _
                  " convert(varchar(10),H.JobDate,103) as JobDt,B.Buyer,B.buyerID,H.OrderNo,H.Style " & _
                  " from tblSampleSizehdr S,tblSamplehdr H,tblBuyerMst B " & _
                  " where S.SampNo=h.SampNo and B.BuyerID=h.BuyerID " & StrCond & _
                  " Order by s.ProgID desc "
        Dim RetStruct As SampSizeType
        Dim Frmobj As New frmHelp
        ' Only the dialog caption passed here differs from the other two help functions.
        If Frmobj.PopulateControls(0, "Sampel Size Help", 1, Trim(DefText), True) = True Then
            Frmobj.ShowDialog()
        End If
        Frmobj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' ProgNo is read by position from column 0 (ProgID). Val returns 0 for text that
                ' does not start with a number.
                RetStruct.Ret = True : RetStruct.ProgNo = Val(HelpDT.Rows(0).Item(0)) : RetStruct.EntryDt = Trim(HelpDT.Rows(0).Item("Entrydt")) : RetStruct.SampsNo = Val(HelpDT.Rows(0).Item("SamplesNo"))
                RetStruct.SampNo = Val(HelpDT.Rows(0).Item("SampNo")) : RetStruct.SampDt = Trim(HelpDT.Rows(0).Item("Sampdt")) : RetStruct.JobNo = Val(HelpDT.Rows(0).Item("jobNo"))
                RetStruct.jobDt = Trim(HelpDT.Rows(0).Item("JobDt") & "") : RetStruct.Buyer = Trim(HelpDT.Rows(0).Item("Buyer")) : RetStruct.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID")) : RetStruct.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo") & "")
                RetStruct.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
            End If
        Catch ex As Exception
            ' As in ShipIpoHelp, earlier assignments survive and only Ret is cleared.
            RetStruct.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return RetStruct
    End Function
    ''' <summary>
    ''' Returns the chosen budget as a BudgetType, combining budget header data with booked order
    ''' details.
    ''' </summary>
    Public Function BudgetHelp(ByVal DefText As String, ByVal StrCond As String) As BudgetType
        ReDim StrColName(20), StrColCap(20), StrColWidth(20)
        ' Nineteen columns, indices 0 to 18, are set out of the 21 slots created above.
        StrColName(0) = "BudgetNo" : StrColName(1) = "BudgetDt" : StrColName(2) = "IPONO" : StrColName(3) = "OrderNo" : StrColName(4) = "Style" : StrColName(5) = "ArtNO" : StrColName(6) = "Company" : StrColName(7) = "CompanyID" : StrColName(8) = "Buyer" : StrColName(9) = "BuyerID" : StrColName(10) = "Country" : StrColName(11) = "CountryID" : StrColName(12) = "ExRate" : StrColName(13) = "Curr" : StrColName(14) = "Garment" : StrColName(15) = "GarmentID" : StrColName(16) = "Season" : StrColName(17) = "SeasonId" : StrColName(18) = "OrderID"
        StrColCap(0) = "BudgetNo" : StrColCap(1) = "BudgetDt" : StrColCap(2) = "IPONO" : StrColCap(3) = "OrderNo" : StrColCap(4) = "Style" : StrColCap(5) = "ArtNO" : StrColCap(6) = "Company" : StrColCap(7) = "CompanyID" : StrColCap(8) = "Buyer" : StrColCap(9) = "BuyerID" : StrColCap(10) = "Country" : StrColCap(11) = "CountryID" : StrColCap(12) = "ExRate" : StrColCap(13) = "Curr" : StrColCap(14) = "Garment" : StrColCap(15) = "GarmentID" : StrColCap(16) = "Season" : StrColCap(17) = "SeasonId" : StrColCap(18) = "OrderID"
        ' The ID columns CompanyID, BuyerID, CountryID, GarmentID, SeasonId and OrderID get width
        ' 0, but each is still copied into the result.
        StrColWidth(0) = 100 : StrColWidth(1) = 100 : StrColWidth(2) = 50 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 100 : StrColWidth(6) = 100 : StrColWidth(7) = 0 : StrColWidth(8) = 100 : StrColWidth(9) = 0 : StrColWidth(10) = 100 : StrColWidth(11) = 0 : StrColWidth(12) = 50 : StrColWidth(13) = 50 : StrColWidth(14) = 100 : StrColWidth(15) = 0 : StrColWidth(16) = 100 : StrColWidth(17) = 0 : StrColWidth(18) = 0
        ' Order details come from QryBookedOrders, matched to the budget header B by OrderID. B
        ' supplies the budget date and exchange rate, and rows are listed by BudgetNo, highest
        ' first.
        HelpQry = " Select BudgetNo,convert(Varchar(10),BudgetDt,103) as BudgetDt,Q.IPONO,Q.OrderNo,Q.Style,Q.ArtNo, Q.Company,Q.companyID,Q.Buyer,Q.BuyerID, " & _
                  " Q.Country,q.countryID,B.Exrate,Q.Curr, " & _
                  " Q.Garment, Q.GarmentID, Q.Season, Q.SeasonID, Q.OrderID " & _
                  " from  tblBudgethdr B,QryBookedOrders Q " & _
                  " Where B.OrderID = q.OrderID " & StrCond & _
                  " Order by BudgetNo Desc"
        Dim RetStruct As BudgetType
        Dim Frmobj As New frmHelp
        If Frmobj.PopulateControls(0, "Budget Help", 1, Trim(DefText), True) = True Then
            Frmobj.ShowDialog()
        End If
        Frmobj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' The With block writes straight into RetStruct, so the result is the same as the
                ' explicit RetStruct assignments in the other two functions.
                With RetStruct
                    .Ret = True : .BudgetNo = Val(HelpDT.Rows(0).Item("BudgetNo")) : .BudgetDt = Trim(HelpDT.Rows(0).Item("Budgetdt")) : .IPONO = Val(HelpDT.Rows(0).Item("IPONO")) : .OrderNo = Trim(HelpDT.Rows(0).Item("OrderNo")) : .Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                    .artNo = Trim(HelpDT.Rows(0).Item("artNo") & "") : .Company = Trim(HelpDT.Rows(0).Item("Company")) : .companyID = Val(HelpDT.Rows(0).Item("CompanyID")) : .Buyer = Trim(HelpDT.Rows(0).Item("Buyer")) : .BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                    ' ExRate goes through Val, so a non-numeric or empty value becomes 0 rather
                    ' than raising an exception.
                    .country = Trim(HelpDT.Rows(0).Item("Country")) : .CountryId = Val(HelpDT.Rows(0).Item("CountryId")) : .ExRate = Val(HelpDT.Rows(0).Item("Exrate")) : .Curr = Trim(HelpDT.Rows(0).Item("Curr")) : .Garment = Trim(HelpDT.Rows(0).Item("Garment"))
                    .GarmentID = Val(HelpDT.Rows(0).Item("GarmentID")) : .Season = Trim(HelpDT.Rows(0).Item("Season") & "") : .SeasonID = Val(HelpDT.Rows(0).Item("SeasonID")) : .OrderID = Val(HelpDT.Rows(0).Item("OrderID"))
                End With
            End If
        Catch ex As Exception
            ' Any conversion failure in the With block lands here; the message box shows the full
            ' exception text.
            RetStruct.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return RetStruct
    End Function
End Class
End Namespace
