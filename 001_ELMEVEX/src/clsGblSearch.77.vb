' Four lookup functions each let the user pick one purchase order from a help dialog and return it
' as a typed record. Each function first fills the shared StrColName, StrColCap and StrColWidth
' arrays and the HelpQry string, then creates a frmHelp, shows it and disposes it. It then reads
' the first row of the shared HelpDT table into the result. All of that shared state must be set
' before PopulateControls is called. Option Compare Text makes InStr calls without a compare
' argument case-insensitive, as in TrimProcPOHelp.
Option Compare Text

Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Trims_Po Help"

    ''' <summary>
    ''' Looks up general trim POs (Potype 'G') joined to vendor and company names. Ret becomes True
    ''' only when a row is read from HelpDT.
    ''' </summary>
    Function TrimsGenPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPOType

        ' ReDim replaces the shared arrays with eight slots (0 to 7), so settings left by an
        ' earlier lookup are discarded.
        ReDim StrColName(7), StrColCap(7), StrColWidth(7)

        StrColName(0) = "PurNo" : StrColName(1) = "AccName" : StrColName(2) = "VendorID"
        StrColName(3) = "PoDt" : StrColName(4) = "DelDt" : StrColName(5) = "PONO" : StrColName(6) = "Company" : StrColName(7) = "CompanyId"
        StrColCap(0) = "PurNo" : StrColCap(1) = "Vendor" : StrColCap(2) = "VendorID"
        StrColCap(3) = "PODt" : StrColCap(4) = "DelDt" : StrColCap(5) = "PONO" : StrColCap(6) = "Company" : StrColCap(7) = "CompanyId"

        StrColWidth(0) = 100
        ' LCase plus a lowercase literal makes this match case-insensitive despite the Binary
        ' compare. For example, StrCond " and H.VendorID=12" contains "vendorid", so the Vendor
        ' column gets width 0; otherwise it gets 100.
        If InStr(LCase(StrCond), "vendorid", CompareMethod.Binary) > 0 Then StrColWidth(1) = 0 Else StrColWidth(1) = 100

        StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 0
        ' The same rule applies to the Company column: any occurrence of "company" in the
        ' condition sets its width to 0.
        If InStr(LCase(StrCond), "company", CompareMethod.Binary) > 0 Then StrColWidth(6) = 0 Else StrColWidth(6) = 100
        StrColWidth(7) = 0

        ' The filter is appended after the caller's condition. With StrCond "" and the default
        ' blnPoClose, the condition becomes " and H.PoClose='N'".
        If blnPoClose = True Then StrCond = StrCond & " and H.PoClose='N'"

        ' StrCond is spliced in right after "Potype='G' ", so it must be empty or begin with
        ' "and". Style 103 turns the dates into dd/mm/yyyy text. Rows come newest PONO first.
        HelpQry = " Select PurNo,G.AccName,G.AccID as VendorID,Convert(Varchar(10),H.PODT,103) as PODT,Convert(varchar(10),H.DelDT,103) as DelDt,PONO,Company,C.COmpanyId  from tblTrimPurhdr H,tblGenMst G,TblcOMPANYMst C where Potype='G' " & StrCond & " And G.AccID=H.VendorID And H.CompanyId=C.CompanyId  Order by PONO desc "

        Dim HelpOperation As TrimPOType
        With HelpOperation

            Dim objHelp As New frmHelp
            ' The dialog is shown only when PopulateControls returns True. Dispose runs either
            ' way, and HelpDT is still read afterwards.
            If objHelp.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
            objHelp.Dispose()

            Try
                ' Only row 0 is used. Val yields 0 for non-numeric text.
                If HelpDT.Rows.Count <> 0 Then
                    .PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                    ' Only DelDt is concatenated with "", which turns a database null into an
                    ' empty string. A null in the other text columns throws and lands in the
                    ' Catch.
                    .PONO = Val(HelpDT.Rows(0).Item("PoNo")) : .PoDt = Trim(HelpDT.Rows(0).Item("PoDt")) : .DelDt = Trim(HelpDT.Rows(0).Item("DelDt") & "") : .Vendor = Trim(HelpDT.Rows(0).Item("AccName")) : .vendorId = Val(HelpDT.Rows(0).Item("VendorId")) : .Company = Trim(HelpDT.Rows(0).Item("Company")) : .CompanyId = Val(HelpDT.Rows(0).Item("CompanyId"))
                    .Ret = True
                    ' A selected row returns at once. The final Return is reached only when HelpDT
                    ' is empty or reading it failed.
                    Return HelpOperation
                End If

            Catch ex As Exception
                ' The error is shown to the user and the method falls through to return whatever
                ' was filled so far.
                MsgBox(ex.ToString)
            End Try
        End With
        Return HelpOperation
    End Function
#End Region

#Region "Trims Pur Help"

    ''' <summary>
    ''' Looks up headers in tblTrimPurchaseHdr and also returns source, currency, purchase type, PO
    ''' type and the Trim_Po_ID key. No PoClose filter is added here.
    ''' </summary>
    Function TrimsPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPOType


        ' This lookup needs twelve slots (0 to 11), one per column in HelpQry.
        ReDim StrColName(11), StrColCap(11), StrColWidth(11)

        StrColName(0) = "Trim_Pono" : StrColName(1) = "PoDt" : StrColName(2) = "DelDt"
        StrColName(3) = "VendorId" : StrColName(4) = "AccName" : StrColName(5) = "CompanyId"
        StrColName(6) = "Company" : StrColName(7) = "Source" : StrColName(8) = "Curr" : StrColName(9) = "PurType" : StrColName(10) = "PoType" : StrColName(11) = "Trim_Po_ID"


        StrColCap(0) = "Po No" : StrColCap(1) = "Po Dt" : StrColCap(2) = "Del Dt"
        StrColCap(3) = "Vendor Id" : StrColCap(4) = "Vendor" : StrColCap(5) = "Company Id"
        StrColCap(6) = "Company" : StrColCap(7) = "Source" : StrColCap(8) = "Curr" : StrColCap(9) = "PurType" : StrColCap(10) = "PoType" : StrColCap(11) = "TrimPoId"


        ' The ID and type columns (3, 5, 9, 10, 11) get width 0. Unlike the other lookups, the
        ' widths here do not depend on StrCond.
        StrColWidth(0) = 50 : StrColWidth(1) = 70 : StrColWidth(2) = 70
        StrColWidth(3) = 0 : StrColWidth(4) = 100 : StrColWidth(5) = 0
        StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 50 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0

        ' StrCond follows the join conditions, so it must be empty or start with "And". Ordering
        ' by Trim_Po_ID descending lists the latest entries first.
        HelpQry = " Select H.Trim_Pono, Convert(Varchar(10), H.Trim_PoDate, 103) as PoDt,   Convert( Varchar(10), H.Trim_DelDate, 103) as DelDt, H.Vendor_Id as VendorId, G.AccName,   H.Company_Id as CompanyId, C.Company,H.Source, H.Currc as Curr,   H.PurType_O_G as PurType, H.PoType_R_A as PoType,H.Trim_Po_ID  From tblTrimPurchaseHdr H, tblCompanyMst C, tblGenMst G   Where H.Company_Id = C.CompanyId And G.AccId = H.Vendor_Id   " & StrCond & " Order by H.Trim_Po_ID Desc "


        Dim HelpOperation As TrimPOType
        With HelpOperation

            Dim objHelp As New frmHelp
            If objHelp.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
            objHelp.Dispose()

            Try
                If HelpDT.Rows.Count <> 0 Then
                    ' Ret is set True before the reads, so the Catch has to reset it if a later
                    ' read fails. Trim_Pono goes into PurNo, and PONO is not filled by this
                    ' lookup.
                    .Ret = True : .PurNo = Trim(HelpDT.Rows(0).Item("Trim_Pono")) : .PoDt = Trim(HelpDT.Rows(0).Item("PoDt")) : .DelDt = Trim(HelpDT.Rows(0).Item("DelDt") & "") : .Vendor = Trim(HelpDT.Rows(0).Item("AccName")) : .vendorId = Val(HelpDT.Rows(0).Item("VendorId")) : .Company = Trim(HelpDT.Rows(0).Item("Company")) : .CompanyId = Val(HelpDT.Rows(0).Item("CompanyId")) : .PoType = Trim(HelpDT.Rows(0).Item("PoType")) : .PurType = Trim(HelpDT.Rows(0).Item("PurType")) : .Source = Trim(HelpDT.Rows(0).Item("Source")) : .Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                    .Trim_Po_ID = Val(HelpDT.Rows(0).Item("Trim_Po_ID"))

                    Return HelpOperation
                End If

            Catch ex As Exception
                .Ret = False
                MsgBox(ex.ToString)
            End Try
        End With
        Return HelpOperation
    End Function
#End Region

    ''' <summary>
    ''' Looks up trim purchase headers from tblTrimPurHdr, including Reference, and returns both
    ''' PurNo and the numeric PoNo.
    ''' </summary>
    Function TrimProcPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal BlnPoClose As Boolean = True) As TrimPOType

        ReDim StrColName(12), StrColCap(12), StrColWidth(12)

        StrColName(0) = "PurNo" : StrColName(1) = "PoDt" : StrColName(2) = "DelDt"
        StrColName(3) = "VendorId" : StrColName(4) = "AccName" : StrColName(5) = "CompanyId"
        ' The Source and Curr names carry the H. prefix, unlike the other entries.
        StrColName(6) = "Company" : StrColName(7) = "Reference" : StrColName(8) = "H.Source" : StrColName(9) = "H.Curr" : StrColName(10) = "PurType" : StrColName(11) = "PoType" : StrColName(12) = "PoNo"

        StrColCap(0) = "Po No" : StrColCap(1) = "Po Dt" : StrColCap(2) = "Del Dt"
        StrColCap(3) = "Vendor Id" : StrColCap(4) = "Vendor" : StrColCap(5) = "Company Id"
        StrColCap(6) = "Company" : StrColCap(7) = "Reference" : StrColCap(8) = "Source" : StrColCap(9) = "Curr" : StrColCap(10) = "PurType" : StrColCap(11) = "PoType"
        StrColName(12) = "PoNo"


        StrColWidth(0) = 50 : StrColWidth(1) = 70 : StrColWidth(2) = 70
        StrColWidth(3) = 0
        ' InStr takes no compare argument here, so Option Compare Text already makes it
        ' case-insensitive. A condition on G.AccId sets the Vendor column width to 0.
        If InStr(LCase(StrCond), LCase("G.Accid")) > 0 Then StrColWidth(4) = 0 Else StrColWidth(4) = 100

        StrColWidth(5) = 0
        If InStr(LCase(StrCond), "company") > 0 Then StrColWidth(6) = 0 Else StrColWidth(6) = 100
        StrColWidth(7) = 100 : StrColWidth(8) = 100 : StrColWidth(9) = 50 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0

        If BlnPoClose = True Then StrCond = StrCond & " and H.PoClose='N'"

        ' TblTrimSpec and tblOrderDtl are joined only to each other in this fixed text, so any
        ' link to the header must come from StrCond. Distinct collapses the repeated header rows
        ' those joins produce. IsNull turns a missing Reference into ''.
        HelpQry = " Select Distinct H.PurNo, Convert(Varchar(10), H.PoDt, 103) as PoDt, " & _
                  " Convert( Varchar(10), H.DelDt, 103) as DelDt, H.VendorId, G.AccName, " & _
                  " H.CompanyId, C.Company, IsNull(H.Reference, '') as Reference, H.Source, H.Curr, " & _
                  " H.PurType, H.PoType, H.PoNo From tblTrimPurHdr H, tblCompanyMst C, tblGenMst G,TblTrimSpec S,tblOrderDtl Q" & _
                  " Where H.CompanyId = C.CompanyId And G.AccId = H.VendorId And Q.OrderID=S.OrderID " & StrCond & " Order by H.PoNo Desc "

        Dim HelpOperation As TrimPOType
        With HelpOperation

            Dim objHelp As New frmHelp
            If objHelp.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
            objHelp.Dispose()

            Try
                If HelpDT.Rows.Count <> 0 Then
                    ' Source is read by position 8, which is H.Source in the select list (PurNo is
                    ' position 0). Reordering the columns would break that read.
                    .Ret = True : .PurNo = Trim(HelpDT.Rows(0).Item("PurNo")) : .PONO = Val(HelpDT.Rows(0).Item("PoNo")) : .PoDt = Trim(HelpDT.Rows(0).Item("PoDt")) : .DelDt = Trim(HelpDT.Rows(0).Item("DelDt") & "") : .Reference = Trim(HelpDT.Rows(0).Item("Reference")) : .Vendor = Trim(HelpDT.Rows(0).Item("AccName")) : .vendorId = Val(HelpDT.Rows(0).Item("VendorId")) : .Company = Trim(HelpDT.Rows(0).Item("Company")) : .CompanyId = Val(HelpDT.Rows(0).Item("CompanyId")) : .PoType = Trim(HelpDT.Rows(0).Item("PoType")) : .PurType = Trim(HelpDT.Rows(0).Item("PurType")) : .Source = Trim(HelpDT.Rows(0).Item(8)) : .Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                    Return HelpOperation
                End If

            Catch ex As Exception
                ' The reset is needed because Ret was already set True at the start of the row
                ' read.
                .Ret = False
                MsgBox(ex.ToString)
            End Try
        End With
        Return HelpOperation
    End Function

#Region "Fabric Issue PO Help"

    ''' <summary>
    ''' Looks up fabric purchase POs together with their booked order, buyer and receiving unit. It
    ''' returns a FabIssType instead of a TrimPOType.
    ''' </summary>
    Function FabIssPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabIssType

        ReDim StrColName(12), StrColCap(12), StrColWidth(12)

        StrColName(0) = "PONo" : StrColName(1) = "PoDt" : StrColName(2) = "IPONO"
        StrColName(3) = "OrderID" : StrColName(4) = "OrderNo" : StrColName(5) = "Style"
        StrColName(6) = "ArtNo" : StrColName(7) = "Company" : StrColName(8) = "CompanyID" : StrColName(9) = "Buyer" : StrColName(10) = "BuyerID" : StrColName(11) = "Unit" : StrColName(12) = "UnitID"

        StrColCap(0) = "PO No" : StrColCap(1) = "Po Dt" : StrColCap(2) = "IpoNO"
        StrColCap(3) = "OrderId" : StrColCap(4) = "OrderNo" : StrColCap(5) = "Style"
        StrColCap(6) = "ArtNo" : StrColCap(7) = "Company" : StrColCap(8) = "CompanyID" : StrColCap(9) = "Buyer" : StrColCap(10) = "BuyerID" : StrColCap(11) = "Unit" : StrColCap(12) = "UnitID"

        StrColWidth(0) = 70 : StrColWidth(1) = 70 : StrColWidth(2) = 70
        StrColWidth(3) = 0 : StrColWidth(4) = 100 : StrColWidth(5) = 50
        StrColWidth(6) = 60 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 100 : StrColWidth(10) = 0 : StrColWidth(11) = 100 : StrColWidth(12) = 0
        ' The prefix is P, matching the tblFabpurHdr alias used in HelpQry.
        If blnPoClose = True Then StrCond = StrCond & " and P.PoClose='N'"

        ' There is one row per detail line through tblfabPurDtl, so Distinct reduces the result to
        ' one row per PO. The unit name comes from tblGenMst through P.ToUnit. StrCond sits
        ' between join conditions and must start with "And".
        HelpQry = " Select Distinct P.PoNO,Convert(Varchar(10),P.PoDt,103) as PoDt,Q.IPONO,Q.OrderID,Q.OrderNo,Q.Style,Q.ArtNo, " & _
                  " Q.Company,Q.CompanyId,Q.Buyer,Q.BuyerId,G.AccName as Unit,G.AccID as UnitID " & _
                  " from tblFabpurHdr P,QryBookedOrders Q,tblGenMst G,tblfabPurDtl D,tblFabricMst F " & _
                  "  where G.AccID=P.ToUnit And P.PoNo=D.PoNo " & StrCond & " And P.OrderID=Q.OrderID And F.FabID=D.FabID  " & _
                  " Order by P.PONo Desc "

        Dim HelpOperation As FabIssType
        With HelpOperation
            Dim objHelp As New frmHelp
            If objHelp.PopulateControls(0, "Grey PoNo Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
            objHelp.Dispose()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    ' IPONO and OrderID come from QryBookedOrders through the P.OrderID join. Val
                    ' returns 0 when either is blank or non-numeric.
                    .Ret = True : .PONO = Val(HelpDT.Rows(0).Item("PoNo")) : .PoDT = Trim(HelpDT.Rows(0).Item("PoDt")) : .IPONO = Val(HelpDT.Rows(0).Item("IPoNo"))
                    ' Style and ArtNo are null-guarded with & "". OrderNo, Company, Buyer and Unit
                    ' are not guarded.
                    .OrderID = Val(HelpDT.Rows(0).Item("OrderID")) : .OrderNo = Trim(HelpDT.Rows(0).Item("OrderNO")) : .Style = Trim(HelpDT.Rows(0).Item("Style") & "") : .ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo") & "")
                    .Company = Trim(HelpDT.Rows(0).Item("Company")) : .CompanyId = Val(HelpDT.Rows(0).Item("companyID")) : .Buyer = Trim(HelpDT.Rows(0).Item("Buyer")) : .BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                    .Unit = Trim(HelpDT.Rows(0).Item("Unit")) : .unitId = Val(HelpDT.Rows(0).Item("UnitID"))
                    Return HelpOperation
                End If
            Catch ex As Exception
                .Ret = False
                MsgBox(ex.ToString)
            End Try
        End With
        ' This is reached with no row chosen or after an error. Callers should test Ret before
        ' using the other fields.
        Return HelpOperation

    End Function
#End Region

End Class
End Namespace
