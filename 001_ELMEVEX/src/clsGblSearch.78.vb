' Lookup pickers for clsGblSearch: each method describes a grid in the shared StrColName,
' StrColCap and StrColWidth arrays, builds a SQL Server query into the shared HelpQry, opens a
' modal frmHelp, then copies the chosen record from the first row of the shared HelpDT into a
' result type. Because these fields are shared and overwritten on every call, the order inside
' each method matters: arrays and HelpQry are set before PopulateControls, and HelpDT is read only
' after the dialog is disposed. The result's Ret flag is set True only when HelpDT holds a row.
' Callers narrow each query by passing SQL text in StrCond, which is pasted straight into the
' WHERE clause.
Imports System.Data.SqlClient
Imports ADODB
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports System.Data.DataTableExtensions

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Picks a grey fabric purchase PO joined to its booked order, purchase unit, detail lines,
    ''' fabric, spec and vendor account. StrCond must begin with " and" because it is appended after
    ''' other join conditions.
    ''' </summary>
    Function GreyIssPOHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabIssType
        ' Fresh arrays replace whatever the previous help call left in the shared fields; entries
        ' with the same index describe one grid column through its name, caption and width.
        StrColName = New Object(17) {}
        StrColCap = New Object(17) {}
        StrColWidth = New Object(17) {}

        StrColName(0) = "PurNo" : StrColName(1) = "PONo" : StrColName(2) = "PoDt"
        StrColName(3) = "IPONO" : StrColName(4) = "OrderID"
        StrColName(5) = "OrderNo" : StrColName(6) = "Style"
        StrColName(7) = "ArtNo" : StrColName(8) = "Company"
        StrColName(9) = "CompanyID" : StrColName(10) = "Buyer"
        StrColName(11) = "BuyerID" : StrColName(12) = "Unit"
        StrColName(13) = "UnitID"
        StrColName(14) = "ProcessPoNo"
        StrColName(15) = "Vendor"
        StrColName(16) = "VendorID"

        StrColCap(0) = "PurNo" : StrColCap(1) = "PO No" : StrColCap(2) = "Po Dt"
        StrColCap(3) = "IpoNO" : StrColCap(4) = "OrderId"
        StrColCap(5) = "OrderNo" : StrColCap(6) = "Style"
        StrColCap(7) = "ArtNo" : StrColCap(8) = "Company"
        StrColCap(9) = "CompanyID" : StrColCap(10) = "Buyer"
        StrColCap(11) = "BuyerID" : StrColCap(12) = "Unit"
        StrColCap(13) = "UnitID"
        StrColCap(14) = "ProcessPoNo"
        StrColCap(15) = "Vendor"
        StrColCap(16) = "VendorID"

        ' ID columns such as OrderID, CompanyID, BuyerID and UnitID get width 0 but are still
        ' selected and read back into FabTyp below.
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 70
        StrColWidth(3) = 70 : StrColWidth(4) = 0
        StrColWidth(5) = 100 : StrColWidth(6) = 50
        StrColWidth(7) = 60 : StrColWidth(8) = 100
        StrColWidth(9) = 0 : StrColWidth(10) = 100
        StrColWidth(11) = 0 : StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        ' With the default blnPoClose True, StrCond " and Q.OrderID=5" becomes " and Q.OrderID=5
        ' and P.PoClose='N'", so only POs whose PoClose is 'N' are listed.
        If blnPoClose = True Then StrCond += " and P.PoClose='N'"

        ' Joining detail lines repeats header data once per line, and Distinct collapses identical
        ' rows. Style 103 formats PoDt as dd/mm/yyyy text, and rows come highest PO number first.
        HelpQry = " Select Distinct P.PurNo,P.PoNO,Convert(Varchar(10),P.PoDt,103) as PoDt,Q.IPONO,Q.OrderID,  " & _
                  "Q.OrderNo,Q.Style,Q.ArtNo,  Q.Company,Q.CompanyId,Q.Buyer,  Q.BuyerId,G.unitName as Unit," & _
                  "G.TypeID as UnitID,ProcessPoNo,V.AccName as Vendor,V.AccID as VendorID   from  tblFabpurHdr P," & _
                  "QryBookedOrders Q,kPurchaseunit G,tblfabPurDtl D,tblFabricMst F,tblFabSPec S,tblGenmst V  where " & _
                  " G.typeID=P.ToUnit  And G.Type=P.Type " & _
                  " And F.FabID=D.FabID" & _
                  " And s.OrderID=q.OrderID " & StrCond & _
                  " and D.SPNo=S.SPNo And V.AccID=P.VendorID  And P.PoNo=d.PoNo Order by P.PONo Desc"

        'reckonning the frmHelp
        Dim objHelp As New frmHelp
        ' If PopulateControls returns False the dialog is skipped, but HelpDT is still read below,
        ' so its row count decides the result.
        If objHelp.PopulateControls(0, "Grey PoNo Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()
        Dim FabTyp As New FabIssType
        Try
            ' When HelpDT has no rows, Ret is never assigned and keeps the default of a new
            ' FabIssType, which callers see as no selection.
            If HelpDT.Rows.Count <> 0 Then
                FabTyp.Ret = True

                ' Only the first row is read. Columns without & "" (PurNo, PoDt, Company and
                ' others) must not be DBNull, since converting DBNull to String throws and lands
                ' in the Catch.
                FabTyp.PurNo = Trim(HelpDT.Rows(0).Item("Purno"))
                ' Val takes the leading numeric part of the value, so non-numeric text gives 0.
                FabTyp.PONO = Val(HelpDT.Rows(0).Item("PoNo"))
                FabTyp.PoDT = Trim(HelpDT.Rows(0).Item("PoDt"))
                FabTyp.IPONO = Val(HelpDT.Rows(0).Item("IPoNo"))
                FabTyp.OrderID = Val(HelpDT.Rows(0).Item("OrderID"))
                FabTyp.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNO"))
                FabTyp.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                FabTyp.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo") & "")
                FabTyp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FabTyp.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                FabTyp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                FabTyp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                FabTyp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FabTyp.unitId = Val(HelpDT.Rows(0).Item("UnitID"))
                FabTyp.ProcessPoNo = Val(HelpDT.Rows(0).Item("ProcessPoNo") & "")
                FabTyp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                FabTyp.vendorID = Val(HelpDT.Rows(0).Item("VendorID"))
            End If

        Catch ex As Exception
            ' Fields copied before the failing column keep their values; only Ret marks the result
            ' unusable.
            FabTyp.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return FabTyp
    End Function
    ''' <summary>
    ''' Same flow as GreyIssPOHelp for trim purchase POs, with unit taken from the company master
    ''' and process PO columns instead of vendor columns.
    ''' </summary>
    Function TrimGreyIssPOHelp(ByVal DefText As String, ByVal StrCOnd As String, Optional ByVal blnPoClose As Boolean = True) As FabIssType
        StrColName = New Object(15) {}
        StrColCap = New Object(15) {}
        StrColWidth = New Object(15) {}

        StrColName(0) = "PurNo" : StrColName(1) = "PONo" : StrColName(2) = "PoDt"
        StrColName(3) = "IPONO" : StrColName(4) = "OrderID"
        StrColName(5) = "OrderNo" : StrColName(6) = "Style"
        StrColName(7) = "ArtNo" : StrColName(8) = "Company"
        StrColName(9) = "CompanyID" : StrColName(10) = "Buyer"
        StrColName(11) = "BuyerID" : StrColName(12) = "Unit"
        StrColName(13) = "UnitID" : StrColName(14) = "ProcPurNo"
        StrColName(15) = "ProcPoNo"
        StrColCap(0) = "PurNo" : StrColCap(1) = "PO No" : StrColCap(2) = "Po Dt"
        StrColCap(3) = "IpoNO" : StrColCap(4) = "OrderId"
        StrColCap(5) = "OrderNo" : StrColCap(6) = "Style"
        StrColCap(7) = "ArtNo" : StrColCap(8) = "Company"
        StrColCap(9) = "CompanyID" : StrColCap(10) = "Buyer"
        StrColCap(11) = "BuyerID" : StrColCap(12) = "Unit"
        StrColCap(13) = "UnitID" : StrColCap(14) = "ProcessPurNo"
        StrColCap(15) = "ProcessPoNo"

        StrColWidth(0) = 70 : StrColWidth(1) = 70 : StrColWidth(2) = 70
        StrColWidth(3) = 70 : StrColWidth(4) = 0
        StrColWidth(5) = 100 : StrColWidth(6) = 50
        StrColWidth(7) = 60 : StrColWidth(8) = 100
        StrColWidth(9) = 0 : StrColWidth(10) = 100
        StrColWidth(11) = 0 : StrColWidth(12) = 100
        StrColWidth(13) = 0 : StrColWidth(14) = 0
        StrColWidth(15) = 0
        ' Appends the open-PO filter exactly as in GreyIssPOHelp; StrCOnd still needs a leading "
        ' and".
        If blnPoClose = True Then StrCOnd += " and P.PoClose='N'"
        'reckonning the frmHelp
        HelpQry = " Select Distinct P.PurNo,P.PoNO, Convert(Varchar(10),P.PoDt,103) as PoDt,Q.IPONO,  Q.OrderID," & _
                  "Q.OrderNo,Q.Style,Q.ArtNo,Q.Company,  Q.CompanyId,Q.Buyer,Q.BuyerId,G.Company as Unit,  G.CompanyID as UnitID,ProcPurNo,ProcPoNo " & _
                  " from tblTrimpurHdr P,QryBookedOrders Q,tblCompanyMst G,tblTrimPurDtl D,QryTrimMst F,tblTrimSpec S " & _
                  " where G.CompanyID=P.ToUnit   And P.PoNo=d.PONo  And ProcPoNo <> 0  " & _
                  "And F.TrimID=D.TrimID And S.SpNo=D.spNo " & _
                   StrCOnd & "  And S.OrderID=Q.ORderID  Order by P.PONo Desc "
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Trim Process PoNo Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()
        Dim FabTyp As New FabIssType
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabTyp.Ret = True
                ' PurNo is read by position 0, which depends on P.PurNo staying first in the
                ' SELECT list.
                FabTyp.PurNo = Trim(HelpDT.Rows(0).Item(0))
                FabTyp.PONO = Val(HelpDT.Rows(0).Item("PoNo"))
                FabTyp.PoDT = Trim(HelpDT.Rows(0).Item("PoDt"))
                FabTyp.IPONO = Val(HelpDT.Rows(0).Item("IPoNo"))
                FabTyp.OrderID = Val(HelpDT.Rows(0).Item("OrderID"))
                FabTyp.OrderNo = Trim(HelpDT.Rows(0).Item("OrderNO"))
                FabTyp.Style = Trim(HelpDT.Rows(0).Item("Style") & "")
                FabTyp.ArtNo = Trim(HelpDT.Rows(0).Item("ArtNo") & "")
                FabTyp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FabTyp.CompanyId = Val(HelpDT.Rows(0).Item("companyID"))
                FabTyp.Buyer = Trim(HelpDT.Rows(0).Item("Buyer"))
                FabTyp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerID"))
                FabTyp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FabTyp.unitId = Val(HelpDT.Rows(0).Item("UnitID"))
                ' ProcPurNo may be DBNull, and & "" turns that into an empty string before Trim.
                FabTyp.ProcPurNo = Trim(HelpDT.Rows(0).Item("ProcPurNo") & "")
                FabTyp.ProcPoNo = Val(HelpDT.Rows(0).Item("ProcPoNo"))
            End If
        Catch ex As Exception
            FabTyp.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return FabTyp
    End Function
    ''' <summary>
    ''' Lists accounts from tblGenMst whose AccType is 'P' or 'F', sorted by name, and returns only
    ''' the Unit name and UnitID.
    ''' </summary>
    Function UnitIssue(ByVal DefText As String) As FabIssType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}

        StrColName(0) = "Unit" : StrColName(1) = "UnitID"
        StrColCap(0) = "Unit" : StrColCap(1) = "UnitID"

        ' The name column is 150 wide and UnitID gets width 0; both are still read back below.
        StrColWidth(0) = 150 : StrColWidth(1) = 0
        'reckonning the frmHelp
        HelpQry = " Select AccName as Unit,AccId as UnitID from tblGenMst G Where G.AccType='P' or G.AccType='F'  " & _
"Order by Unit "
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Unit Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()
        Dim FabTyp As New FabIssType
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabTyp.Ret = True
                FabTyp.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FabTyp.unitId = Val(HelpDT.Rows(0).Item("UnitID"))
            End If
        Catch ex As Exception
            ' Only the message is shown; Ret keeps whatever value it had when the exception
            ' occurred.
            MsgBox(ex.ToString)
        End Try

        Return FabTyp
    End Function
    ''' <summary>
    ''' Picks a trim purchase PO with its vendor, PO type and company, returned as a TrimPOType.
    ''' </summary>
    Public Function RecTrimsPOHelp(ByVal DefText As String, ByVal StrCond As String) As TrimPOType
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}

        StrColName(0) = "Trim_Pono" : StrColName(1) = "PoDt"
        StrColName(2) = "DelDt"
        StrColName(3) = "VendorId" : StrColName(4) = "Vendor"
        StrColName(5) = "PoType" : StrColName(6) = "Trim_Po_Id"
        StrColName(7) = "Company" : StrColName(8) = "companyID"
        StrColName(9) = "ToUnit"

        StrColCap(0) = "PO. No" : StrColCap(1) = "Po Dt"
        StrColCap(2) = "Del Dt"
        StrColCap(3) = "Vendor Id" : StrColCap(4) = "Vendor"
        StrColCap(5) = "PoType" : StrColCap(6) = "TrimPoId"
        StrColCap(7) = "Company" : StrColCap(8) = "CompanyID"
        StrColCap(9) = "ToUnit"

        StrColWidth(0) = 70
        StrColWidth(1) = 70 : StrColWidth(2) = 70
        StrColWidth(3) = 0
        ' A StrCond that already filters on vendor collapses the Vendor column: " and G.AccID=12"
        ' lower-cased contains "accid", so StrColWidth(4) becomes 0.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 100
        End If

        StrColWidth(5) = 50
        StrColWidth(6) = 0
        ' Likewise, any StrCond mentioning tounit, in any case, sets the Company column width to
        ' 0.
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(7) = 0
        Else
            StrColWidth(7) = 100
        End If
        StrColWidth(8) = 0
        StrColWidth(9) = 0


        'reckonning the frmHelp
        HelpQry = " Select Distinct Trim_Pono,convert(char(10),H.Trim_PoDate,103) as PODt, " & _
                  " Convert(char(10),H.Trim_DelDate,103) as DelDt,G.AccId as VendorID," & _
                  "G.AccName as Vendor,PurType_O_G as PoType, H.Trim_Po_Id as Trim_Po_Id,C.Company,C.CompanyId,C.CompanyID as ToUnit " & _
                  " from tblGenMSt G ,TblTrimPurchaseHdr H,TblTrimPurchaseDtl D,tblcompanymst C,tblparameters p " & _
                  " Where G.AccID = H.Vendor_ID And D.Trim_Po_Id = H.Trim_Po_Id" & _
               " And C.CompanyID = H.company_ID  " & StrCond & _
               "  order by  h.trim_po_id desc"

        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Trim PoNo Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()
        Dim TrimPO As New TrimPOType
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimPO.Ret = True
                ' PurNo holds the Trim_Pono text, while the numeric key goes into Trim_Po_ID on
                ' the next line.
                TrimPO.PurNo = Trim(HelpDT.Rows(0).Item("Trim_Pono"))
                TrimPO.Trim_Po_ID = Val(HelpDT.Rows(0).Item("Trim_Po_Id"))
                TrimPO.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                ' DelDt may be DBNull, so & "" maps it to an empty string; PoDt has no such guard.
                TrimPO.DelDt = Trim(HelpDT.Rows(0).Item("DelDt") & "")
                TrimPO.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                TrimPO.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                TrimPO.PoType = Trim(HelpDT.Rows(0).Item("POType"))
                TrimPO.Company = Trim(HelpDT.Rows(0).Item("company"))
                ' CompanyId is read from the ToUnit column, which the query selects as another
                ' alias of C.CompanyID, so both give the same value.
                TrimPO.CompanyId = Val(HelpDT.Rows(0).Item("ToUnit"))
            End If
        Catch ex As Exception
            TrimPO.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return TrimPO
    End Function
    ''' <summary>
    ''' Picks a document header from tblDocHdr with its buyer and company; both parameters are
    ''' optional and default to empty strings, giving an unfiltered list.
    ''' </summary>
    Function EndorsmentHelp(Optional ByVal DefText As String = "", Optional ByVal StrCond As String = "") As EndorsType
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        ' Names 4 to 7 keep their table prefixes (D.BuyerId, B.Buyer and others), unlike the
        ' query's output column names; the read-back below uses positions, not these names.
        StrColName(0) = "DocId" : StrColName(1) = "DcDt"
        StrColName(2) = "OrderDtls" : StrColName(3) = "ShipDt"
        StrColName(4) = "D.BuyerId" : StrColName(5) = "B.Buyer" : StrColName(6) = "D.CompanyId"
        StrColName(7) = "C.Company"

        StrColCap(0) = "Doc No." : StrColCap(1) = "Doc Dt"
        StrColCap(2) = "Order Details" : StrColCap(3) = "Ship Dt"
        StrColCap(4) = "BuyerId" : StrColCap(5) = "Buyer" : StrColCap(6) = "CompanyId"
        StrColCap(7) = "Company"

        StrColWidth(0) = 60 : StrColWidth(1) = 100
        StrColWidth(2) = 200 : StrColWidth(3) = 100 : StrColWidth(4) = 0
        ' A StrCond that filters on d.buyerid, compared in lower case, sets the Buyer column width
        ' to 0; otherwise it is 150.
        If InStr(LCase(StrCond), "d.buyerid") > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 150
        End If
        ' The same rule applies to d.companyid and the Company column.
        StrColWidth(6) = 0 : If InStr(LCase(StrCond), "d.companyid") > 0 Then
            StrColWidth(7) = 0
        Else
            StrColWidth(7) = 150
        End If

        'reckonning the frmHelp
        HelpQry = " Select DocId,Convert(VarChar(10),DcDt,103) as DcDt,OrderDtls,Convert(Varchar(10),D.ShipDt,103) " & _
                "as ShipDt,D.Buyerid,B.Buyer,D.CompanyId,C.Company  From tblDocHdr as D,tblCompanyMst as C,tblBuyerMst as B " & _
                "Where D.CompanyId=C.CompanyId and  D.BuyerId=B.BuyerId " & StrCond & " Order by Docid desc"
        Dim objHelp As New frmHelp
        If objHelp.PopulateControls(0, "Endorsment Help", 1, Trim(DefText), True) = True Then objHelp.ShowDialog()
        objHelp.Dispose()
        Dim TrimPO As New EndorsType
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimPO.Ret = True
                ' Values are read by ordinal 0 to 7, so the SELECT list order must match: DocId,
                ' DcDt, OrderDtls, ShipDt, BuyerId, Buyer, CompanyId, Company.
                TrimPO.DocId = Val(HelpDT.Rows(0).Item(0))
                TrimPO.DocDt = Trim(HelpDT.Rows(0).Item(1))
                ' OrderDtls and ShipDt may be DBNull and are turned into empty strings; DcDt,
                ' Buyer and Company are converted without that guard.
                TrimPO.OrderDtls = Trim(HelpDT.Rows(0).Item(2) & "")
                TrimPO.ShipDt = Trim(HelpDT.Rows(0).Item(3) & "")
                TrimPO.BuyerId = Val(HelpDT.Rows(0).Item(4))
                TrimPO.Buyer = Trim(HelpDT.Rows(0).Item(5))
                TrimPO.CompanyId = Val(HelpDT.Rows(0).Item(6))
                TrimPO.Company = Trim(HelpDT.Rows(0).Item(7))
            End If
        Catch ex As Exception
            TrimPO.Ret = False
            MsgBox(ex.ToString)
        End Try

        ' The EndorsType is returned even when nothing was picked, so callers must check Ret
        ' before using its fields.
        Return TrimPO
    End Function

End Class
End Namespace
