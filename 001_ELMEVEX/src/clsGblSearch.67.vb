' Opens lookup dialogs for trim receipts, fabric returns and trim returns, and turns the chosen
' row into a typed result. Every function follows the same sequence. It sizes and fills the shared
' StrColName, StrColCap and StrColWidth arrays and puts a SQL query into the shared HelpQry. It
' then builds a frmHelp through PopulateControls and shows it modally when that returns True.
' Finally it disposes the form and copies the first row of the shared HelpDT into the return
' structure. Because these members are shared, each call overwrites what the previous lookup left
' there, so they must be set before PopulateControls runs.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Trim-receipt lookup. StrCond lets the caller narrow the rows and DefText is passed trimmed
    ''' to the dialog as its starting text.
    ''' </summary>
    Public Function MultiTrimRecHelp(ByVal DefText As String, ByVal StrCond As String) As TrimGrType
        ' The three arrays are index-aligned: slot i of each describes the same column, so a new
        ' column needs an entry at the same index in all three.
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)

        StrColName(0) = "RecSNo" : StrColName(1) = "Finyear" : StrColName(2) = "R.RecNO" : StrColName(3) = "RecDt" : StrColName(4) = "DcDt" : StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId" : StrColName(7) = "PoType" : StrColName(8) = "PoDt" : StrColName(9) = "DelDt" : StrColName(10) = "DCNO" : StrColName(11) = "R.Remarks"
        StrColName(12) = "PONO" : StrColName(13) = "PurNo" : StrColName(14) = "company" : StrColName(15) = "CompanyID" : StrColName(16) = "ToUnit"


        StrColCap(0) = "RecsNo" : StrColCap(1) = "Finyear" : StrColCap(2) = "RecNO" : StrColCap(3) = "RecDt" : StrColCap(4) = "DcDt" : StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID" : StrColCap(7) = "PoType" : StrColCap(8) = "PoDt" : StrColCap(9) = "DelDt" : StrColCap(10) = "DCNO" : StrColCap(11) = "Remarks"
        StrColCap(12) = "PONO" : StrColCap(13) = "PurNo" : StrColCap(14) = "Company" : StrColCap(15) = "companyID" : StrColCap(16) = "ToUnit"

        ' Columns given width 0 here, such as Finyear, VendorId and CompanyID, are still read back
        ' below by name or position.
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 50 : StrColWidth(4) = 50 : StrColWidth(5) = 150
        StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 100 : StrColWidth(11) = 150
        StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 150 : StrColWidth(15) = 0 : StrColWidth(16) = 0
        ' PoDt and DelDt come back as empty string literals and PONO and PurNo as the literal 0,
        ' so those result fields are always empty or zero for this lookup. Dates use CONVERT style
        ' 103, which yields dd/mm/yyyy text rather than a date value. StrCond lands right after
        ' the last join condition and before Order by, so it must be empty or begin with And.
        ' DISTINCT folds the repeated rows produced by the joins to detail tables.
        HelpQry = " Select distinct R.RecsNo,r.finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, convert(char(10),R.DcDt,103) as DcDt,  " & _
                " G.AccName as Vendor,G.AccId as vendorId, " & _
                " P.PoType,'' as PODt,'' as DelDt, " & _
                " R.DCNO,R.Remarks,0 as PONO,0 as PurNo,C.Company,c.CompanyID,P.CompanyID as ToUnit " & _
                "   from tblTrimPurHdr P,tblOrderDtl Q,tblGenMst G,tblTrimSpec S,tblTrimpurDtl F,tblTrimRecHdr R,tblTrimRecDtl RD,tblCompanyMst C  " & _
                " Where G.AccID = P.VendorId And F.PONO = P.PONO And F.SPNO = S.SPNO " & _
                " And Rd.PONO = P.PONO And R.REcNo = RD.RecNo And C.companyID=P.CompanyID " & StrCond & " " & _
                " Order by R.RecNO desc"

        Dim frmOrdHlp As New frmHelp

        ' The dialog opens only when PopulateControls returns True, but HelpDT is read below
        ' either way.
        If frmOrdHlp.PopulateControls(0, "Trim Receipt Help", 1, Trim(DefText), True) = True Then
            frmOrdHlp.ShowDialog()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly. The selection is taken from HelpDT, not from the form.
        frmOrdHlp.Dispose()
        Try
            ' With no row, Ret is never set, so the structure comes back with its default values.
            If HelpDT.Rows.Count <> 0 Then
                MultiTrimRecHelp.ret = True
                MultiTrimRecHelp.RecSNo = Val(HelpDT.Rows(0)("recsNo"))
                ' Columns 2, 5 and 11 are read by position, giving R.RecNo, Vendor and Remarks.
                ' Reordering the SELECT list therefore changes what lands in RecNo, Vendor and
                ' Remarks.
                MultiTrimRecHelp.RecNo = Val(HelpDT.Rows(0)(2))
                MultiTrimRecHelp.PoNo = Val(HelpDT.Rows(0)("PONO"))
                MultiTrimRecHelp.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
                MultiTrimRecHelp.DelDt = Trim(HelpDT.Rows(0)("DelDt"))
                MultiTrimRecHelp.DcDt = Trim(HelpDT.Rows(0)("DcDt").ToString)
                MultiTrimRecHelp.RecDt = Trim(HelpDT.Rows(0)("RecDt").ToString)
                MultiTrimRecHelp.Vendor = Trim(HelpDT.Rows(0)(5).ToString)
                MultiTrimRecHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
                MultiTrimRecHelp.PoType = Trim(HelpDT.Rows(0)("PoType").ToString)
                MultiTrimRecHelp.DcNo = Trim(HelpDT.Rows(0)("DcNo").ToString)
                MultiTrimRecHelp.Remarks = Trim(HelpDT.Rows(0)(11).ToString)
                MultiTrimRecHelp.PurNo = Trim(HelpDT.Rows(0)("PurNo"))
                MultiTrimRecHelp.Company = Trim(HelpDT.Rows(0)("Company").ToString)
                MultiTrimRecHelp.CompanyId = Val(HelpDT.Rows(0)("CompanyID"))
                MultiTrimRecHelp.ToUnit = Val(HelpDT.Rows(0)("ToUnit"))
            End If
        Catch ex As Exception
            ' Any failure while copying, such as a column name the query does not return, shows
            ' the full exception text and sets Ret to False. Fields copied before the failure keep
            ' their values.
            MultiTrimRecHelp.ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Fabric-return lookup that also returns the serial number, number and date of the receipt
    ''' each return is tied to.
    ''' </summary>
    Public Function MultiFabRetHelp(ByVal DefText As String, ByVal StrCond As String) As FabRetType
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)

        StrColName(0) = "RetsNo" : StrColName(1) = "Finyear" : StrColName(2) = "RetNO" : StrColName(3) = "RetDt" : StrColName(4) = "Vendor"
        StrColName(5) = "VendorId" : StrColName(6) = "RecsNo" : StrColName(7) = "RecNo" : StrColName(8) = "Purpose" : StrColName(9) = "Company"
        StrColName(10) = "CompanyID" : StrColName(11) = "RecDt"

        StrColCap(0) = "RetNo" : StrColCap(1) = "Finyear" : StrColCap(2) = "RetNo" : StrColCap(3) = "RetDt" : StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID" : StrColCap(6) = "RecNo" : StrColCap(7) = "RecNO" : StrColCap(8) = "Purpose" : StrColCap(9) = "Company"
        StrColCap(10) = "CompanyID" : StrColCap(11) = "RecDt"

        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 150 : StrColWidth(4) = 200 : StrColWidth(5) = 0
        StrColWidth(6) = 100 : StrColWidth(7) = 0 : StrColWidth(8) = 80 : StrColWidth(9) = 80 : StrColWidth(10) = 0 : StrColWidth(11) = 0

        ' Each return links to receipt detail rows through RecNo, and each detail row links to its
        ' purchase order through PONO. The vendor and company come from that order. DISTINCT keeps
        ' one row per return when the receipt has several detail lines. RetNo is unqualified, so
        ' joining another table that has a RetNo column would make it ambiguous.
        HelpQry = " Select Distinct T.RetsNo,T.Finyear,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
                  " H.RecsNo,D.RecNo, T.Purpose, C.Company, C.CompanyID,convert(varchar(10),H.RecDt,103) as RecDt " & _
                  " from tblFabRethdr T,tblFabPurhdr P,tblFabRecDtl D,tblGenMst G,tblCompanyMst C,tblFabRechdr H " & _
                  " Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId  and H.RecNo=d.RecNo " & StrCond & " Order by RetNo Desc"

        Dim frmOrdHlp As New frmHelp

        If frmOrdHlp.PopulateControls(0, "Fabric Return Help", 1, Trim(DefText), True) = True Then
            frmOrdHlp.ShowDialog()
        End If
        frmOrdHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                MultiFabRetHelp.Ret = True
                ' DataRow lookup by column name ignores case, so "Retsno" and "RecNO" match the
                ' RetsNo and RecNo columns from the query.
                MultiFabRetHelp.RetSno = Val(HelpDT.Rows(0)("Retsno"))
                MultiFabRetHelp.RetNo = Val(HelpDT.Rows(0)("RetNO"))
                MultiFabRetHelp.RecSno = Val(HelpDT.Rows(0)("recsNo"))
                MultiFabRetHelp.RecNo = Val(HelpDT.Rows(0)("RecNO"))
                ' RetDt, Vendor, Company and RecDt are trimmed without ToString. A DBNull in any
                ' of them fails the conversion to String and drops into the Catch.
                MultiFabRetHelp.RetDt = Trim(HelpDT.Rows(0)("RetDt"))
                MultiFabRetHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                MultiFabRetHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
                MultiFabRetHelp.Company = Trim(HelpDT.Rows(0)("Company"))
                MultiFabRetHelp.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                MultiFabRetHelp.Purpose = Trim(HelpDT.Rows(0)("Purpose").ToString)
                MultiFabRetHelp.RecDt = Trim(HelpDT.Rows(0)("Recdt"))
            End If
        Catch ex As Exception
            MultiFabRetHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Fabric-return lookup that joins the receipt header directly instead of the receipt detail.
    ''' It has no DISTINCT and no Finyear, and it adds the order's PurNo, PONO and PoType to the
    ''' result.
    ''' </summary>
    Public Function FabRetHelp(ByVal DefText As String, ByVal StrCond As String) As FabRetType
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)

        StrColName(0) = "RetsNo" : StrColName(1) = "RetNO" : StrColName(2) = "RetDt" : StrColName(3) = "Vendor" : StrColName(4) = "VendorId"
        StrColName(5) = "PurNo" : StrColName(6) = "PONO" : StrColName(7) = "RecsNo" : StrColName(8) = "RecNo" : StrColName(9) = "Purpose"
        StrColName(10) = "Company" : StrColName(11) = "CompanyID" : StrColName(12) = "Potype"

        StrColCap(0) = "RetNo" : StrColCap(1) = "RetNo" : StrColCap(2) = "RetDt" : StrColCap(3) = "Vendor" : StrColCap(4) = "VendorID" : StrColCap(5) = "PoNo"
        StrColCap(6) = "PONO" : StrColCap(7) = "RecNo" : StrColCap(8) = "RecNO" : StrColCap(9) = "Purpose" : StrColCap(10) = "Company" : StrColCap(11) = "CompanyID"
        StrColCap(12) = "Potype"

        StrColWidth(0) = 50 : StrColWidth(1) = 0 : StrColWidth(2) = 200 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 80
        StrColWidth(6) = 0 : StrColWidth(7) = 80 : StrColWidth(8) = 0 : StrColWidth(9) = 0

        ' The Order by text starts with its own space, so StrCond needs no trailing space. Like
        ' the other queries, StrCond must be empty or start with And.
        HelpQry = " Select RetsNo,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
                    " P.PurNo,P.PONO,D.RecSno,D.RecNo,T.Purpose,C.Company,C.CompanyID,P.PoType " & _
                    " from tblFabRethdr T,tblFabPurhdr P,tblFabRecHdr D,tblGenMst G,tblCompanyMst C " & _
                    " Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId " & StrCond & _
                    " Order by RetNo Desc"

        Dim frmOrdHlp As New frmHelp

        If frmOrdHlp.PopulateControls(0, "Fabric Return Help", 1, Trim(DefText), True) = True Then
            frmOrdHlp.ShowDialog()
        End If
        frmOrdHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabRetHelp.Ret = True
                FabRetHelp.RetSno = Val(HelpDT.Rows(0)("RetSNo"))
                FabRetHelp.RetNo = Val(HelpDT.Rows(0)("RetNO"))
                ' PurNo is converted with Val here, while MultiTrimRecHelp only trims it, so the
                ' field types of the two result structures may differ.
                FabRetHelp.PurNo = Val(HelpDT.Rows(0)("PurNo"))
                FabRetHelp.PONO = Val(HelpDT.Rows(0)("PONO"))
                ' The query selects D.RecSno, and "RecsNo" still finds it because name lookup
                ' ignores case.
                FabRetHelp.RecSno = Val(HelpDT.Rows(0)("RecsNo"))
                FabRetHelp.RecNo = Val(HelpDT.Rows(0)("RecNO"))
                FabRetHelp.RetDt = Trim(HelpDT.Rows(0)("RetDt"))
                FabRetHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                FabRetHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
                FabRetHelp.Company = Trim(HelpDT.Rows(0)("Company"))
                FabRetHelp.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                FabRetHelp.Purpose = Trim(HelpDT.Rows(0)("Purpose").ToString)
                ' PoType is trimmed without ToString, so a DBNull PoType on the purchase header
                ' ends in the Catch with Ret set to False.
                FabRetHelp.PoType = Trim(HelpDT.Rows(0)("Potype"))
            End If
        Catch ex As Exception
            FabRetHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Trim counterpart of MultiFabRetHelp. It uses the same joins over the trim return, purchase
    ''' and receipt tables, and it also returns the order's PoType.
    ''' </summary>
    Public Function MultiTrimRetHelp(ByVal DefText As String, ByVal StrCond As String) As TrimRetType
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ' Slots 0 to 12 are filled below, and captions and widths follow the same index order as
        ' the names.
        ReDim StrColWidth(14)

        StrColName(0) = "Retsno" : StrColName(1) = "Finyear" : StrColName(2) = "RetNO" : StrColName(3) = "RetDt" : StrColName(4) = "Vendor"
        StrColName(5) = "VendorId" : StrColName(6) = "RecsNo" : StrColName(7) = "RecNo" : StrColName(8) = "Purpose" : StrColName(9) = "Company"
        StrColName(10) = "CompanyID" : StrColName(11) = "Potype" : StrColName(12) = "RecDt"

        StrColCap(0) = "RetNo" : StrColCap(1) = "Finyear" : StrColCap(2) = "RetNo" : StrColCap(3) = "RetDt" : StrColCap(4) = "Vendor" : StrColCap(5) = "VendorID"
        StrColCap(6) = "RecNO" : StrColCap(7) = "RecNo" : StrColCap(8) = "Purpose" : StrColCap(9) = "Company" : StrColCap(10) = "CompanyID" : StrColCap(11) = "Potype"
        StrColCap(12) = "RecDt"


        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 150 : StrColWidth(3) = 200 : StrColWidth(4) = 0 : StrColWidth(5) = 0
        StrColWidth(6) = 80 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0
        StrColWidth(12) = 0

        ' The receipt header R is joined on R.RecNo = D.RecNO and supplies RecsNo and RecDt. RecDt
        ' uses CONVERT style 103 into varchar(10), giving dd/mm/yyyy text.
        HelpQry = " Select Distinct t.RetsNo,T.Finyear,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
                 " R.RecsNo,D.RecNo, T.Purpose, C.Company, C.CompanyID, P.PoType,convert(Varchar(10),R.RecDt,103) as RecDt " & _
                " from tblTrimRethdr T,tblTrimPurhdr P,tblTrimRecDtl D,tblGenMst G,tblCompanyMst C,tblTrimRechdr R  " & _
                " Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId " & _
                " And R.RecNo=D.RecNO " & StrCond & " order by RetNo Desc "

        Dim frmOrdHlp As New frmHelp

        ' The dialog title is the only argument that differs from the other lookups.
        If frmOrdHlp.PopulateControls(0, "Trim Return Help", 1, Trim(DefText), True) = True Then
            frmOrdHlp.ShowDialog()
        End If
        frmOrdHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                MultiTrimRetHelp.Ret = True
                ' Numeric fields go through Val, which returns 0 for text that does not start with
                ' a number.
                MultiTrimRetHelp.RetsNo = Val(HelpDT.Rows(0)("RetsNo"))
                MultiTrimRetHelp.RetNo = Val(HelpDT.Rows(0)("RetNO"))
                MultiTrimRetHelp.RecNo = Val(HelpDT.Rows(0)("RecNO"))
                MultiTrimRetHelp.RecsNo = Val(HelpDT.Rows(0)("RecsNo"))
                MultiTrimRetHelp.RetDt = Trim(HelpDT.Rows(0)("RetDt"))
                MultiTrimRetHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                MultiTrimRetHelp.VendorId = Val(HelpDT.Rows(0)("VendorId"))
                MultiTrimRetHelp.Company = Trim(HelpDT.Rows(0)("Company"))
                MultiTrimRetHelp.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                MultiTrimRetHelp.Purpose = Trim(HelpDT.Rows(0)("Purpose").ToString)
                MultiTrimRetHelp.PoType = Trim(HelpDT.Rows(0)("Potype"))
                MultiTrimRetHelp.RecDt = Trim(HelpDT.Rows(0)("Recdt"))
            End If
        Catch ex As Exception
            ' Fields after the one that failed, for example RecDt, stay at their defaults while
            ' Ret is set to False.
            MultiTrimRetHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function


End Class
End Namespace
