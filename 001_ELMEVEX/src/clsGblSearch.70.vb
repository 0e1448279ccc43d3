' Three lookup routines share one pattern: each fills the shared StrColName, StrColCap and
' StrColWidth arrays and the HelpQry text for a particular receipt search, then opens a frmHelp
' dialog. When the dialog closes, the first row of the shared HelpDT table is copied into a result
' structure. The arrays and query are filled before the form is created and populated. Option
' Strict Off lets Val and Trim take the Object values of DataRow cells directly, and lets an
' Integer row count serve as an If condition.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Looks up a grey fabric receipt by joining fabric purchase headers and details, receipt
    ''' headers and details, the account master and the company master, and returns the first HelpDT
    ''' row as a FabGrType.
    ''' </summary>
    Public Function MultiGreyRecHelp(ByVal DefText As String, ByVal StrCond As String) As FabGrType
        ' ReDim bounds are inclusive, so 18 gives indices 0 to 18; here only 0 to 17 are filled.
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)

        ' Index n of StrColName, StrColCap and StrColWidth together describe one column.
        StrColName(0) = "RecsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "RecNO"
        StrColName(3) = "RecDt"
        StrColName(4) = "DcDt"
        StrColName(5) = "Vendor"
        StrColName(6) = "VendorId"
        StrColName(7) = "Curr"
        StrColName(8) = "PurType"
        StrColName(9) = "PoType"
        StrColName(10) = "PoDt"
        StrColName(11) = "DelDt"
        StrColName(12) = "DCNO"
        StrColName(13) = "Remarks"
        StrColName(14) = "PurNo"
        StrColName(15) = "PONO"
        StrColName(16) = "Tounit"
        StrColName(17) = "company"

        StrColCap(0) = "GRNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RecNO"
        StrColCap(3) = "RecDt"
        StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "Curr"
        StrColCap(8) = "PurType"
        StrColCap(9) = "PoType"
        StrColCap(10) = "PoDt"
        StrColCap(11) = "DelDt"
        StrColCap(12) = "DCNO"
        StrColCap(13) = "Remarks"
        StrColCap(14) = "PoNo"
        StrColCap(15) = "PONO"
        StrColCap(16) = "ToUnit"
        StrColCap(17) = "Company"

        ' Columns with zero width, such as Finyear and VendorId, are still read back into the
        ' result below.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 50
        StrColWidth(4) = 50
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 100
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 150

        ' Style 103 formats the dates as day/month/four-digit-year text. Curr, PODt and DelDt are
        ' empty literals, PurType is always 'R', and PurNo and PONO are always 0, so those result
        ' fields never carry table data. StrCond is appended right after "C.CompanyID=P.CompanyID"
        ' with no separating space, so a non-empty condition must begin with a space and a
        ' connective such as " And ". DISTINCT collapses the repeated rows that the detail joins
        ' produce, and the newest receipt numbers sort first.
        HelpQry = " Select distinct R.RecSNo,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " _
            & "convert(char(10),R.DcDt,103) as DcDt, " _
            & " G.AccName as Vendor, " _
            & " G.AccId as vendorId," _
            & "'' as Curr, " _
            & " 'R' as PurType, P.PoType, " _
            & " '' as PODt, " _
            & " '' as DelDt,R.DCNO,R.Remarks,0 as PurNo,0 as PONO,C.CompanyID as ToUnit,C.Company  " _
            & "  from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabpurDtl F,tblFabRecHdr R ,tblFabRecDtl RD,tblCompanyMst C " _
            & " Where G.AccID=P.VendorId And F.PONO=P.PONO " _
            & " And RD.PONO=P.PONO And RD.REcNo=R.RecNo and C.CompanyID=P.CompanyID" + StrCond + " Order by R.RecNO desc "

        Dim cntFrm As New frmHelp
        ' The dialog is shown only when PopulateControls returns True; the form is disposed either
        ' way.
        If cntFrm.PopulateControls(1, "Grey Receipt Help", 1, Trim(DefText), True) Then
            cntFrm.ShowDialog()
        End If
        cntFrm.Dispose()
        Try
            ' A nonzero count counts as True, and only row 0 is read. With no rows, ret is never
            ' assigned here, unlike the third routine, which sets it False explicitly.
            If HelpDT.Rows.Count Then
                MultiGreyRecHelp.ret = True
                ' DataRow name lookup ignores case when there is no exact match, so "REcSno" finds
                ' the RecSNo column.
                MultiGreyRecHelp.SRecNo = Val(HelpDT.Rows(0)("REcSno"))
                MultiGreyRecHelp.Finyear = Val(HelpDT.Rows(0)("finyear"))
                MultiGreyRecHelp.RecNo = Val(HelpDT.Rows(0)("RecNO"))
                MultiGreyRecHelp.PoNo = Val(HelpDT.Rows(0)("PONO"))
                ' A DBNull in a column passed to Trim without & "" fails the string conversion and
                ' lands in the Catch.
                MultiGreyRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
                MultiGreyRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
                MultiGreyRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt"))
                MultiGreyRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt"))
                MultiGreyRecHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                MultiGreyRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
                MultiGreyRecHelp.Curr = Trim(HelpDT.Rows(0)("Curr"))
                MultiGreyRecHelp.PurType = Trim(HelpDT.Rows(0)("PurType"))
                MultiGreyRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType"))
                ' Concatenating "" turns a DBNull DcNo or Remarks into an empty string before
                ' Trim, so a null here does not throw.
                MultiGreyRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo") & "")
                MultiGreyRecHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                ' ToUnit comes from C.CompanyID, the company joined to the purchase header.
                MultiGreyRecHelp.ToUnit = Val(HelpDT.Rows(0)("ToUnit"))
                MultiGreyRecHelp.Company = Trim(HelpDT.Rows(0)("Company"))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing column keep their values; only ret is reset, and
            ' the full exception text is shown.
            MultiGreyRecHelp.ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Performs the same lookup over the trim purchase and receipt tables and returns a TrimGrType.
    ''' It keeps the "Grey Receipt Help" dialog title and adds Company, CompanyID and ToUnit
    ''' columns.
    ''' </summary>
    Public Function MultiTrimGenRecHelp(ByVal DefText As String, ByVal StrCond As String) As TrimGrType
        ' This call fills all 19 slots, 0 to 18, matching the 19 columns of the query below.
        ReDim StrColName(19)
        ReDim StrColCap(19)
        ReDim StrColWidth(19)

        StrColName(0) = "RecsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "RecNO"
        StrColName(3) = "RecDt"
        StrColName(4) = "DcDt"
        StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "Curr"
        StrColName(8) = "PurType"
        StrColName(9) = "PoType"
        StrColName(10) = "PoDt"
        StrColName(11) = "DelDt"
        StrColName(12) = "DCNO"
        StrColName(13) = "Remarks"
        StrColName(14) = "PurNo"
        StrColName(15) = "P.PONO"
        StrColName(16) = "Company"
        StrColName(17) = "CompanyID"
        StrColName(18) = "ToUnit"

        StrColCap(0) = "RecsNo"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RecNO"
        StrColCap(3) = "RecDt"
        StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "Curr"
        StrColCap(8) = "PurType"
        StrColCap(9) = "PoType"
        StrColCap(10) = "PoDt"
        StrColCap(11) = "DelDt"
        StrColCap(12) = "DCNO"
        StrColCap(13) = "Remarks"
        StrColCap(14) = "PurNo"
        StrColCap(15) = "PONO"
        StrColCap(16) = "Company"
        StrColCap(17) = "CompanyID"
        StrColCap(18) = "ToUnit"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 50
        StrColWidth(4) = 50
        StrColWidth(5) = 150
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 150
        StrColWidth(17) = 0
        StrColWidth(18) = 0

        ' Unlike the fabric query, Curr and PurType come from the purchase header. StrCond follows
        ' a space, so it only needs a leading connective. ToUnit is P.CompanyId, which the join
        ' makes equal to C.CompanyID, so CompanyId and ToUnit always receive the same value.
        HelpQry = " Select distinct R.RecSNo,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " _
            & " convert(char(10),R.DcDt,103) as DcDt, " _
            & " G.AccName as Vendor, " _
            & "  G.AccId as vendorId,P.Curr, " _
            & " P.PurType, P.PoType, " _
            & " '' as PODt, " _
            & " '' as DelDt,R.DCNO,R.Remarks,0 as PurNo,0 as PONO,C.Company,C.CompanyID,P.CompanyId as tounit  " _
            & "  from tblTrimPurHdr P,tblOrderDtl Q,tblGenMst G,tblTrimpurDtl F,tblTrimRecHdr R ,tblTrimRecDtl RD,tblCompanyMst C " _
            & " Where G.AccID=P.VendorId And F.PONO=P.PONO " _
            & " And RD.PONO=P.PONO And RD.REcNo=R.RecNo And C.CompanyID=P.companyID " + StrCond + " Order by R.RecNO desc "

        Dim cntFrm As New frmHelp
        If cntFrm.PopulateControls(1, "Grey Receipt Help", 1, Trim(DefText), True) Then
            cntFrm.ShowDialog()
        End If
        cntFrm.Dispose()
        Try
            If HelpDT.Rows.Count Then
                MultiTrimGenRecHelp.ret = True
                ' Finyear is returned by the query but not copied into this result.
                MultiTrimGenRecHelp.RecSNo = Val(HelpDT.Rows(0)("rEcSNo"))
                MultiTrimGenRecHelp.RecNo = Val(HelpDT.Rows(0)("RecNO"))
                ' PurNo is the literal 0, so Trim yields the text "0".
                MultiTrimGenRecHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
                ' Position 15 is "0 as PONO" (RecSNo is 0, Vendor is 5), so PoNo is always 0.
                ' These positional reads, like Rows(0)(5) below, shift if the select list is
                ' reordered.
                MultiTrimGenRecHelp.PoNo = Val(HelpDT.Rows(0)(15))
                MultiTrimGenRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
                MultiTrimGenRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
                MultiTrimGenRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt"))
                MultiTrimGenRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt"))
                MultiTrimGenRecHelp.Vendor = Trim(HelpDT.Rows(0)(5))
                MultiTrimGenRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
                MultiTrimGenRecHelp.Curr = Trim(HelpDT.Rows(0)("Curr"))
                MultiTrimGenRecHelp.PurType = Trim(HelpDT.Rows(0)("PurType"))
                MultiTrimGenRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType"))
                MultiTrimGenRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo") & "")
                MultiTrimGenRecHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                MultiTrimGenRecHelp.Company = Trim(HelpDT.Rows(0)("Company"))
                MultiTrimGenRecHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyID"))
                MultiTrimGenRecHelp.ToUnit = Val(HelpDT.Rows(0)("ToUnit"))
            End If


        Catch ex As Exception
            MultiTrimGenRecHelp.ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Looks up grey fabric return receipts joined to their dye work order and account, and returns
    ''' the first HelpDT row as a GreyFabricReturnReceipt_Type. Every parameter is optional, and the
    ''' dialog title comes from StrDefHelpName.
    ''' </summary>
    Public Function GreyFabricReturnReceipt_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As GreyFabricReturnReceipt_Type
        ' Bounds 0 to 12 give 13 slots, while 12 columns (0 to 11) are filled.
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)

        StrColName(0) = "Fabric_ReturnReceipt_Id"
        StrColName(1) = "Fabric_ReturnReceipt_No"
        StrColName(2) = "Fabric_ReturnReceipt_Date"
        StrColName(3) = "Fabric_ReturnReceipt_Dc_No"
        StrColName(4) = "Fabric_ReturnReceipt_Dc_Date"
        StrColName(5) = "Gate_Pass_No"
        StrColName(6) = "AccId"
        StrColName(7) = "AccName"
        StrColName(8) = "DP_WorkOrder_No"
        StrColName(9) = "DP_WorkOrder_Date"
        StrColName(10) = "DP_WorkOrder_DelDate"
        StrColName(11) = "RefNo"

        StrColCap(0) = "ReturnId"
        StrColCap(1) = "Return No"
        StrColCap(2) = "Return Date"
        StrColCap(3) = "DC No"
        StrColCap(4) = "DC Date"
        StrColCap(5) = "Gate Pass No"
        StrColCap(6) = "Supplier Id"
        StrColCap(7) = "Supplier"
        StrColCap(8) = "Wo No"
        StrColCap(9) = "Wo Date"
        StrColCap(10) = "Del Date"
        StrColCap(11) = "Ref No"
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 100
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' "Where 1=1" lets StrCond be empty or start with " And ". The join conditions come after
        ' it, so it must not end with an open clause. The account joins on UnitId.
        ' DP_WorkOrder_DelDate is left unconverted, unlike the other three dates.
        HelpQry = " Select tblGreyFabricReturnReceiptHdr.Fabric_ReturnReceipt_Id,tblGreyFabricReturnReceiptHdr.Fabric_ReturnReceipt_No, " & _
                  " Convert( Varchar(10),tblGreyFabricReturnReceiptHdr.Fabric_ReturnReceipt_Date,103) as Fabric_ReturnReceipt_Date,tblGreyFabricReturnReceiptHdr.Fabric_ReturnReceipt_Dc_No, " & _
                  " Convert( Varchar(10),tblGreyFabricReturnReceiptHdr.Fabric_ReturnReceipt_Dc_Date,103) as Fabric_ReturnReceipt_Dc_Date,tblGreyFabricReturnReceiptHdr.Gate_Pass_No," & _
                  "tblGenMst.AccId,tblGenMst.AccName," & _
                  " tblDyeWorkOrderHdr.DP_WorkOrder_No, Convert( Varchar(10),tblDyeWorkOrderHdr.DP_WorkOrder_Date,103) as DP_WorkOrder_Date,tblDyeWorkOrderHdr.DP_WorkOrder_DelDate,tblDyeWorkOrderHdr.RefNo" & _
                  " From tblGreyFabricReturnReceiptHdr,tblGenMst,tblDyeWorkOrderHdr Where 1=1 " + StrCond + " " & _
                  " And tblDyeWorkOrderHdr.DP_WorkOrder_Id = tblGreyFabricReturnReceiptHdr.DP_WorkOrder_Id" & _
                  " AND tblGenMst.AccId= tblGreyFabricReturnReceiptHdr.UnitId order by tblGreyFabricReturnReceiptHdr.Fabric_ReturnReceipt_Id desc "

        Dim cntFrm As New frmHelp
        If cntFrm.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) Then
            cntFrm.ShowDialog()
        End If
        cntFrm.Dispose()
        Try
            ' Every field is read by position, matching the select order from
            ' Fabric_ReturnReceipt_Id (0) through RefNo (11).
            If HelpDT.Rows.Count Then
                GreyFabricReturnReceipt_Help.Ret = True
                GreyFabricReturnReceipt_Help.Fabric_ReturnReceipt_Id = Val(HelpDT.Rows(0)(0))
                GreyFabricReturnReceipt_Help.Fabric_ReturnReceipt_No = Val(HelpDT.Rows(0)(1))
                ' ParseExact expects exactly the day/month/four-digit-year shape that style 103
                ' produces. A null date fails the conversion and goes to the Catch.
                GreyFabricReturnReceipt_Help.Fabric_ReturnReceipt_Date = Date.ParseExact(Trim(HelpDT.Rows(0)(2)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                GreyFabricReturnReceipt_Help.Fabric_ReturnReceipt_Dc_No = Trim(HelpDT.Rows(0)(3))
                GreyFabricReturnReceipt_Help.Fabric_ReturnReceipt_Dc_Date = Date.ParseExact(Trim(HelpDT.Rows(0)(4)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                GreyFabricReturnReceipt_Help.Gate_Pass_No = Trim(HelpDT.Rows(0)(5) & "")
                GreyFabricReturnReceipt_Help.AccId = Val(HelpDT.Rows(0)(6))
                GreyFabricReturnReceipt_Help.AccName = Trim(HelpDT.Rows(0)(7))
                GreyFabricReturnReceipt_Help.DP_WorkOrder_No = Val(HelpDT.Rows(0)(8))
                GreyFabricReturnReceipt_Help.DP_WorkOrder_Date = Date.ParseExact(Trim(HelpDT.Rows(0)(9)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ' This raw date column becomes text through Trim's default string conversion,
                ' which is not forced into the dd/MM/yyyy form used above.
                GreyFabricReturnReceipt_Help.DP_WorkOrder_DelDate = Trim(HelpDT.Rows(0)(10))
                GreyFabricReturnReceipt_Help.RefNo = Trim(HelpDT.Rows(0)(11) & "")
            Else
                ' An empty selection is reported explicitly, so callers can test Ret alone.
                GreyFabricReturnReceipt_Help.Ret = False
            End If
        Catch ex As Exception
            ' Any conversion failure, such as a non-matching date, resets Ret and shows the
            ' exception text.
            GreyFabricReturnReceipt_Help.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
