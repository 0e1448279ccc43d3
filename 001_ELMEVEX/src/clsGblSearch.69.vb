' Lets a user pick one trim QC pass, grey fabric receipt or trim return receipt from a SQL Server
' query, and returns the chosen row as a typed record. Every method follows the same sequence. It
' fills the shared StrColName, StrColCap and StrColWidth arrays and the HelpQry string, then
' builds a frmHelp, shows it as a modal dialog only when PopulateControls returns True, and
' disposes it. It then copies the first row of the shared HelpDT into a new result object. These
' arrays and HelpQry are not declared in the methods, so each call replaces what the previous
' lookup left there; Ret on the result is set True once a row is read and False when reading it
' fails.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Builds the QC pass lookup. StrCond is pasted directly after the fixed WHERE clauses, so it
    ''' must be empty or start with its own And. The type argument switches between two queries that
    ''' return the same column aliases, so the single mapping block below serves both.
    ''' </summary>
    Function TrimQcHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal type As String = "") As TrimQcType
        ' ReDim without Preserve discards the previous lookup's column settings. Index i of the
        ' three arrays describes the same column, so names, captions and widths must stay in step
        ' when a column is added or moved.
        ReDim StrColName(18), StrColCap(18), StrColWidth(18)
        StrColName(0) = "Qcsno"
        StrColName(1) = "Finyear"
        StrColName(2) = "QcNO"
        StrColName(3) = "QcDt"
        StrColName(4) = "G.AccName"
        StrColName(5) = "VendorId"
        StrColName(6) = "Remarks"
        StrColName(7) = "RecsNo"
        StrColName(8) = "RecNO"
        StrColName(9) = "RecDt"
        StrColName(10) = "DcDt"
        StrColName(11) = "PONO"
        StrColName(12) = "PoType"
        StrColName(13) = "PurNo"
        StrColName(14) = "ToUnit"
        StrColName(15) = "company"
        StrColCap(0) = "QcPass No"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "QcNO"
        StrColCap(3) = "QcDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "Q.Remarks"
        StrColCap(7) = "RecNo"
        StrColCap(8) = "RecNo"
        StrColCap(9) = "RecDt"
        StrColCap(10) = "DcDt"
        StrColCap(11) = "PONO"
        StrColCap(12) = "PoType"
        StrColCap(13) = "PurNo"
        StrColCap(14) = "Tounit"
        StrColCap(15) = "Company"
        ' A zero width does not drop a column from the query, which is how values such as
        ' VendorId, QcNo and PONO can still be read from HelpDT below.
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 150
        ' InStr returns 0 when the text is absent, and LCase makes the test case-insensitive; with
        ' StrCond = " And G.AccID=12" the match on accid gives the Vendor column width 0,
        ' otherwise it gets 200.
        If InStr(LCase(StrCond), "accid") > 0 Then StrColWidth(4) = 0 Else StrColWidth(4) = 200
        StrColWidth(5) = 0 : StrColWidth(6) = 300 : StrColWidth(7) = 50 : StrColWidth(8) = 100 : StrColWidth(9) = 100 : StrColWidth(10) = 0
        StrColWidth(11) = 0 : StrColWidth(12) = 50 : StrColWidth(13) = 0
        ' Same test for tounit: a condition such as " And O.CompanyID=3" does not contain that
        ' text, so ToUnit keeps width 100; only a condition that names tounit gives it width 0.
        If InStr(LCase(StrCond), "tounit") > 0 Then StrColWidth(14) = 0 Else StrColWidth(14) = 100
        ' Val("") is 0, so the default empty type takes the Else branch; Val("2") yields 2 and
        ' selects the query over tblTrimSpec and tblOrderDtl.
        If Val(type) = 2 Then
            ' Receipts with RecType J or b are linked to orders through tblTrimSpec and
            ' tblOrderDtl instead of a purchase header. Vendor, VendorID, PoNo, PoType and PurNo
            ' are therefore returned as fixed values ('', 0, 0, 'J', '') to keep the column set
            ' identical to the Else query. Style 103 turns the dates into dd/mm/yyyy text.
            HelpQry = " Select Distinct Q.QcsNo,Q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt,'' as Vendor,0 as VendorID, " & _
                    "Q.Remarks,R.Recsno,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " & _
                    " convert(char(10),R.DcDt,103) as DcDt,0 as PoNo,'J' as PoType, " & _
                    " '' as PurNo,O.companyID as ToUnit,C.Company from tblTrimqchdr Q,tblTrimRecHdr R,tblTrimSpec S," & _
                    "tblOrderDtl O,  tblGenMSt G,tblCompanyMst C" & _
                    " Where Q.RecNo = R.RecNo And R.PoNo = S.OrderID " & _
                    " And R.RecType in ('J','b') And S.OrderID=O.OrderID And O.CompanyID=C.CompanyID " & StrCond & " Order by QcNo desc"
        Else
            ' Here receipts are tied to a trim purchase header, which supplies the vendor through
            ' tblGenMst and the company through tblCompanyMst. ToUnit is the purchase header's
            ' CompanyID, and rows come newest QcNo first.
            HelpQry = " Select QcSNo,q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt,G.AccName as Vendor,G.AccID as VendorID," & _
                     "Q.Remarks,R.Recsno,R.RecNo,convert(char(10),R.RecDt,103) as RecDt," & _
                     "convert(char(10),R.DcDt,103) as DcDt,P.PoNo,PoType,P.PurNo,P.companyID as ToUnit,C.Company from tblTrimqchdr Q,tblTrimRecHdr R,tblTrimPurhdr P,tblGenMSt G,tblCompanyMst C " & _
                     " Where Q.RecNo = R.RecNo And R.PoNo = P.PONO And P.VendorId = G.AccID And P.CompanyID=C.CompanyID " & StrCond & _
                     " Order by QcNo Desc"
        End If
        ' Created before the dialog so there is always an object to return, even when nothing is
        ' picked or reading the row fails.
        Dim mTrimQcInterface As New TrimQcType
        Dim ObjFrmHelp As New frmHelp
        ' PopulateControls receives the caption and the trimmed default search text; the dialog is
        ' shown only when it returns True, and the form is disposed in either case before HelpDT
        ' is read.
        If ObjFrmHelp.PopulateControls(0, "Trim QC Help", 1, Trim(DefText), True) Then ObjFrmHelp.ShowDialog()
        ObjFrmHelp.Dispose()
        Try
            ' Only the first row is used; when HelpDT has no rows, Ret is not touched here and
            ' keeps the value a new TrimQcType starts with.
            If HelpDT.Rows.Count <> 0 Then
                mTrimQcInterface.Ret = True
                mTrimQcInterface.QcSNo = Val(HelpDT.Rows(0).Item("QcsNo"))
                mTrimQcInterface.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                ' A column read with Trim alone raises an exception if its value is NULL, which
                ' sends control to the Catch. DcDt and Remarks append an empty string first, so a
                ' NULL there becomes empty text.
                mTrimQcInterface.QcDt = Trim(HelpDT.Rows(0).Item("QcDt"))
                mTrimQcInterface.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                mTrimQcInterface.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Vendor is read by position: in both queries index 4 is the Vendor alias (QcsNo
                ' 0, Finyear 1, QcNo 2, QcDt 3), and index 6 further down is Remarks.
                mTrimQcInterface.Vendor = Trim(HelpDT.Rows(0).Item(4))
                mTrimQcInterface.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                mTrimQcInterface.Remarks = Trim(HelpDT.Rows(0).Item(6) & "")
                mTrimQcInterface.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                mTrimQcInterface.RecsNo = Val(HelpDT.Rows(0).Item("RecsNo"))
                mTrimQcInterface.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))
                mTrimQcInterface.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                mTrimQcInterface.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                mTrimQcInterface.Tounit = Val(HelpDT.Rows(0).Item("ToUnit"))
                mTrimQcInterface.Company = Trim(HelpDT.Rows(0).Item("Company"))
            End If
        Catch ex As Exception : MsgBox(ex.ToString)
            ' Fields assigned before the failing line keep their values; only Ret marks the result
            ' as unusable, after the full exception text has been shown.
            mTrimQcInterface.Ret = False
        End Try
        Return mTrimQcInterface
    End Function
    ''' <summary>
    ''' Looks up grey fabric receipts against purchase orders that are still open (PoClose = 'N').
    ''' As in the QC lookup, StrCond is appended after the fixed conditions and must carry its own
    ''' leading And.
    ''' </summary>
    Function GreyRecHelp(ByVal DefText As String, ByVal StrCond As String) As FabGrType
        ' Eighteen slots, indexes 0 to 17, each matching one column of the query below in the same
        ' order.
        ReDim StrColName(17), StrColCap(17), StrColWidth(17)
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
        StrColName(15) = "PONO"
        StrColName(16) = "toUnit"
        StrColName(17) = "Company"
        StrColCap(0) = "RecNo" : StrColCap(1) = "FinYear" : StrColCap(2) = "RecID" : StrColCap(3) = "RecDt" : StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor" : StrColCap(6) = "VendorID" : StrColCap(7) = "Curr" : StrColCap(8) = "PurType"
        StrColCap(9) = "PoType" : StrColCap(10) = "PoDt" : StrColCap(11) = "DelDt" : StrColCap(12) = "DCNO"
        StrColCap(13) = "Remarks" : StrColCap(14) = "PurNo" : StrColCap(15) = "PONO" : StrColCap(16) = "Tounit" : StrColCap(17) = "Company"
        ' As in the QC lookup, a zero width leaves the column in HelpDT, so Curr, PurType and PoDt
        ' are still read into the result below.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 200
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        ' Joining both detail tables, tblFabpurDtl and tblFabRecDtl, can repeat a header once per
        ' detail line; DISTINCT reduces the result to one row per distinct set of selected values.
        ' Rows come newest RecNo first.
        HelpQry = " Select distinct RecsNo,r.FinYear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt," & _
                    " convert(char(10),R.DcDt,103) as DcDt, " & _
                    " G.AccName as Vendor, " & _
                    " G.AccId as vendorId,P.Curr, " & _
                    " P.PurType, P.PoType, " & _
                    " convert(char(10),P.PODt,103) as PODt, " & _
                    " Convert(char(10),P.DelDt,103) as DelDt,R.DCNO,R.Remarks,P.PurNo,P.PONO,P.CompanyID as ToUnit,C.Company   " & _
                    " from tblFabPurHdr P,tblGenMst G,tblFabpurDtl F,tblFabRecHdr R ,tblFabRecDtl RD,tblCompanyMst C " & _
                    " Where G.AccID=P.VendorId And P.PoClose='N' and F.PONO=P.PONO " & _
                    " And RD.PONO=P.PONO And RD.REcNo=R.RecNo and C.CompanyID=P.CompanyID" & _
                    " And RD.PONO=P.PONO " & StrCond & " Order by R.RecNO desc "

        Dim mFabGrInterface As New FabGrType
        Dim ObjFrmHelp As New frmHelp
        If ObjFrmHelp.PopulateControls(0, "Grey Receipt Help", 1, Trim(DefText), True) Then ObjFrmHelp.ShowDialog()
        ObjFrmHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                mFabGrInterface.ret = True
                ' SRecNo keeps RecsNo as trimmed text, while RecNo and PoNo go through Val, which
                ' reads leading digits and gives 0 for text with none.
                mFabGrInterface.SRecNo = Trim(HelpDT.Rows(0).Item("RecsNo"))
                mFabGrInterface.Finyear = Val(HelpDT.Rows(0).Item("Finyear"))
                mFabGrInterface.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                mFabGrInterface.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                mFabGrInterface.PoNo = Val(HelpDT.Rows(0).Item("PONO"))
                mFabGrInterface.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                mFabGrInterface.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                mFabGrInterface.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                mFabGrInterface.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Here index 5 is the Vendor alias, because RecDt and DcDt occupy positions 3 and
                ' 4 ahead of it.
                mFabGrInterface.Vendor = Trim(HelpDT.Rows(0).Item(5))
                mFabGrInterface.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                mFabGrInterface.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                mFabGrInterface.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                mFabGrInterface.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                ' DcNo and Remarks, like DcDt, append an empty string so a NULL becomes empty
                ' text; a NULL in Curr, PurType or another plain Trim read ends in the Catch below
                ' instead.
                mFabGrInterface.DcNo = Trim(HelpDT.Rows(0).Item("DcNo") & "")
                mFabGrInterface.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                mFabGrInterface.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                mFabGrInterface.Company = Trim(HelpDT.Rows(0).Item("Company"))
            End If
        Catch ex As Exception : MsgBox(ex.ToString)
            ' Reached from any failed column read; earlier assignments remain on the returned
            ' object.
            mFabGrInterface.ret = False
        End Try
        Return mFabGrInterface
    End Function


    ''' <summary>
    ''' Return receipt lookup tied to work orders. Every parameter is optional, and the dialog
    ''' caption comes from StrDefHelpName. PopulateControls receives 1 as its first argument,
    ''' instead of the 0 used by the two lookups above.
    ''' </summary>
    Function TrimReturntoSubcontractorHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As TrimReturntoSubcontractorType
        ReDim StrColName(8), StrColCap(8), StrColWidth(8)
        StrColName(0) = "Trim_ReturnReceipt_Id"
        StrColName(1) = "Trim_ReturnReceipt_No"
        StrColName(2) = "Trim_ReturnReceipt_Date"
        StrColName(3) = "Trim_ReturnReceipt_Dc_No"
        StrColName(4) = "Trim_ReturnReceipt_Dc_Date"
        StrColName(5) = "WoNo"
        StrColName(6) = "WoDt"
        StrColName(7) = "AccId"
        StrColName(8) = "AccName"

        StrColCap(0) = "ReturnId"
        StrColCap(1) = "Return No"
        StrColCap(2) = "Return Date"
        StrColCap(3) = "DC No"
        StrColCap(4) = "DC Date"
        StrColCap(5) = "Io No"
        StrColCap(6) = "Io Date"
        StrColCap(7) = "AccId"
        StrColCap(8) = "FactoryName"

        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 80 : StrColWidth(3) = 80 : StrColWidth(4) = 80
        StrColWidth(5) = 80 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 100
        ' Where 1=1 lets the fixed joins and StrCond all start with And. The header joins tblWoHdr
        ' on its work order number and tblGenMst on the work order's UnitId, and rows come highest
        ' Trim_ReturnReceipt_Id first.
        HelpQry = " Select tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Id,tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_No," & _
                    "Convert(Varchar(10),tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Date,103) as Trim_ReturnReceipt_Date," & _
                    "tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Dc_No,Convert(Varchar(10),tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Dc_Date,103) as Trim_ReturnReceipt_Dc_Date," & _
                    "tblWoHdr.WoNo,tblWoHdr.WoDt,tblGenMst.AccId,tblGenMst.AccName From tblTrimSubContractorReturnReceiptHdr,tblWoHdr,tblGenMst Where 1=1 " & _
                     " And tblTrimSubContractorReturnReceiptHdr.Wono = tblWoHdr.WoNo AND tblWoHdr.UnitId = tblGenMst.AccId " & _
                     StrCond & " order by tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Id desc"
        Dim mTrimReturntoSubcontractorInterface As New TrimReturntoSubcontractorType
        Dim ObjFrmHelp As New frmHelp
        If ObjFrmHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) Then ObjFrmHelp.ShowDialog()
        ObjFrmHelp.Dispose()

        Try
            ' Unlike the QC and grey receipt lookups, an empty HelpDT sets Ret to False explicitly
            ' here.
            If HelpDT.Rows.Count <> 0 Then
                mTrimReturntoSubcontractorInterface.Ret = True
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Id = Val(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Id"))
                ' The receipt number passes through Val, so a value stored as the text "0045"
                ' comes back as 45.
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_No = Val(HelpDT.Rows(0).Item("Trim_ReturnReceipt_No"))
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Date = Trim(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Date"))
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Dc_No = Trim(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Dc_No") & "")
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Dc_Date = Trim(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Dc_Date"))
                mTrimReturntoSubcontractorInterface.WoNo = Val(HelpDT.Rows(0).Item("WoNo"))
                ' WoDt is selected without CONVERT, so Trim turns the raw date value into text in
                ' the current culture's format rather than the dd/mm/yyyy form of the other dates.
                mTrimReturntoSubcontractorInterface.WoDt = Trim(HelpDT.Rows(0).Item("WoDt"))
                mTrimReturntoSubcontractorInterface.AccId = Val(HelpDT.Rows(0).Item("AccId"))
                mTrimReturntoSubcontractorInterface.AccName = Trim(HelpDT.Rows(0).Item("AccName"))

            Else
                mTrimReturntoSubcontractorInterface.Ret = False
            End If
        Catch ex As Exception : MsgBox(ex.ToString)
            mTrimReturntoSubcontractorInterface.Ret = False
        End Try
        Return mTrimReturntoSubcontractorInterface
    End Function
    ''' <summary>
    ''' Variant for general returns. It filters the header on ReturnType = 'G' and joins tblGenMst
    ''' through the header's own UnitId, with no work order table involved.
    ''' </summary>
    Function TrimReturntoSubcontractorHelpForGeneral(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As TrimReturntoSubcontractorType
        ReDim StrColName(8), StrColCap(8), StrColWidth(8)
        StrColName(0) = "Trim_ReturnReceipt_Id"
        StrColName(1) = "Trim_ReturnReceipt_No"
        StrColName(2) = "Trim_ReturnReceipt_Date"
        StrColName(3) = "Trim_ReturnReceipt_Dc_No"
        StrColName(4) = "Trim_ReturnReceipt_Dc_Date"
        StrColName(5) = "WoNo"
        StrColName(6) = "WoDt"
        StrColName(7) = "AccId"
        StrColName(8) = "AccName"

        StrColCap(0) = "ReturnId"
        StrColCap(1) = "Return No"
        StrColCap(2) = "Return Date"
        StrColCap(3) = "DcNo"
        StrColCap(4) = "DcDate"
        StrColCap(5) = "Io No"
        StrColCap(6) = "Io Date"
        StrColCap(7) = "AccId"
        StrColCap(8) = "FactoryName"

        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 80 : StrColWidth(3) = 80 : StrColWidth(4) = 80
        StrColWidth(5) = 80 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 100
        ' The same Where 1=1 pattern lets StrCond begin with And; only the five receipt columns
        ' plus AccId and AccName are selected.
        HelpQry = " Select tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Id,tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_No," & _
                    "Convert(Varchar(10),tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Date,103) as Trim_ReturnReceipt_Date," & _
                    "tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Dc_No,Convert(Varchar(10),tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Dc_Date,103) as Trim_ReturnReceipt_Dc_Date," & _
                    "tblGenMst.AccId,tblGenMst.AccName From tblTrimSubContractorReturnReceiptHdr,tblGenMst Where 1=1  " & _
                     " AND tblTrimSubContractorReturnReceiptHdr.UnitId = tblGenMst.AccId and tblTrimSubContractorReturnReceiptHdr.ReturnType='G' " & _
                     StrCond & " order by tblTrimSubContractorReturnReceiptHdr.Trim_ReturnReceipt_Id desc"
        Dim mTrimReturntoSubcontractorInterface As New TrimReturntoSubcontractorType
        Dim ObjFrmHelp As New frmHelp
        If ObjFrmHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) Then ObjFrmHelp.ShowDialog()
        ObjFrmHelp.Dispose()

        Try
            ' Only the five receipt fields are copied, so WoNo, WoDt, AccId and AccName on the
            ' result keep the values a new TrimReturntoSubcontractorType starts with.
            If HelpDT.Rows.Count <> 0 Then
                mTrimReturntoSubcontractorInterface.Ret = True
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Id = Val(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Id"))
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_No = Val(HelpDT.Rows(0).Item("Trim_ReturnReceipt_No"))
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Date = Trim(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Date"))
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Dc_No = Trim(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Dc_No") & "")
                mTrimReturntoSubcontractorInterface.Trim_ReturnReceipt_Dc_Date = Trim(HelpDT.Rows(0).Item("Trim_ReturnReceipt_Dc_Date"))

            Else
                mTrimReturntoSubcontractorInterface.Ret = False
            End If
        Catch ex As Exception : MsgBox(ex.ToString)
            mTrimReturntoSubcontractorInterface.Ret = False
        End Try
        Return mTrimReturntoSubcontractorInterface
    End Function

End Class
End Namespace
