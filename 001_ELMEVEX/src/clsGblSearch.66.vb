' Offers lookup dialogs over fabric and trim goods receipts. Each method fills the shared arrays
' StrColName, StrColCap and StrColWidth and the shared HelpQry SQL text, opens a frmHelp dialog,
' then copies the first row of the shared HelpDT table into a returned record. Because these
' values live outside the methods, they must be set before PopulateControls is called, and each
' call overwrites what an earlier one left. The caller's StrCond is pasted verbatim into the WHERE
' clause. Dates come back as text in SQL Server style 103 (dd/mm/yyyy).
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports ADODB
Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Looks up a fabric receipt and returns it as a FabGrType. Type "J" selects receipts of type J
    ''' or B that are linked to an order line instead of a purchase order. In that branch vendor,
    ''' currency, purchase type and PO dates come back blank or zero, and PoType is the literal "J".
    ''' Any other Type joins the purchase header and keeps only orders with PoClose='N'.
    ''' </summary>
    Public Function FabRecHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal Type As String = "") As FabGrType

        ' ReDim to 17 gives indexes 0 through 17, eighteen slots, one per column in the same order
        ' as the SELECT list below.
        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)
        StrColName(0) = "RecSNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "R.RecNO"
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
        StrColName(16) = "ToUnit"
        StrColName(17) = "company"

        StrColCap(0) = "Gr No"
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
        StrColCap(16) = "ToUnit"
        StrColCap(17) = "Company"


        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 100
        ' A condition that already mentions accid, in any case, sets the vendor name width to 0.
        ' For example, " And G.AccId=12" lowercases to contain "accid", so width(5)=0, while " And
        ' R.Finyear=3" leaves it at 100.
        If InStr(LCase(StrCond), "accid", CompareMethod.Text) > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 100
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 0
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        ' Same test for tounit: a condition that already filters on the receiving unit sets the
        ' company column width to 0, otherwise 100.
        If InStr(LCase(StrCond), "tounit", CompareMethod.Text) > 0 Then
            StrColWidth(17) = 0
        Else
            StrColWidth(17) = 100
        End If
        If Type = "J" Then
            ' StrCond is placed between the last join and ORDER BY, so it must be empty or start
            ' with a space and a connective such as " And ".
            HelpQry = " Select Distinct R.RecsNo,R.Finyear,r.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt, " & _
" '' as Vendor,0 as vendorId,'' as Curr,'' as PurType, 'J' as PoType,'' as PODt,'' as DelDt,R.DCNO,R.Remarks as Remarks,'' as PurNo,R.PONO,q.CompanyID as ToUnit,C.Company " & _
" from tblfabrechdr R,tblFabRecDtl RD,tblFabspec S,tblOrderDtl Q,tblcompanyMst c " & _
 " Where RecType in ('J','B') And r.RecNo=Rd.Recno And RD.PoSlNo=s.SPNo And R.PoNo=Q.OrderId  " & _
 " And c.CompanyID=Q.CompanyID And Q.OrderID=s.OrderID " & StrCond & " Order by R.recno desc"
        Else
            ' StrCond is appended directly after "P.CompanyID" with no separator, so it has to
            ' begin with a space. " And R.Finyear=3" reads correctly, whereas "And R.Finyear=3"
            ' would fuse into "P.CompanyIDAnd". String.Concat only adds the ORDER BY text.
            HelpQry = String.Concat(" Select distinct RecSno,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt, " & _
    " G.AccName as Vendor,G.AccId as vendorId,P.Curr, " & _
 " P.PurType, P.PoType,convert(char(10),P.PODt,103) as PODt,Convert(char(10),P.DelDt,103) as DelDt,R.DCNO,R.Remarks as Remarks,P.PurNo,R.PONO,P.CompanyID as ToUnit,C.Company  " & _
 " from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F,tblFabRecHdr R,tblFabRecDtl RD,tblCompanyMst C " & _
  " Where G.AccID=P.VendorId And P.PoClose='N' and F.PONO=P.PONO And F.SPNO=S.SPNO And RD.PONO=P.PONO And R.REcNo=RD.RecNo " & _
  "And C.companyID = P.CompanyID" & StrCond, " Order by R.RecNO desc ")
        End If

        ' The dialog is shown only when PopulateControls returns True. Either way it is disposed
        ' before HelpDT is read, so the result depends solely on HelpDT, not on the form.
        Dim Dbhelp As New frmHelp
        Dim vReturn As FabGrType
        If Dbhelp.PopulateControls(0, "Fabric Receipt Help", 1, Trim(DefText), True) = True Then
            Dbhelp.ShowDialog()
        End If
        Dbhelp.Dispose()
        Try
            ' With no rows in HelpDT nothing is assigned and vReturn is returned as declared. Rows
            ' after the first are ignored.
            If HelpDT.Rows.Count <> 0 Then
                vReturn.ret = True
                ' DataRow lookups by name ignore case, so "RecSno" finds the RecsNo column.
                ' Positional reads, such as Item(2) for RecNo and Item(5) for the vendor name,
                ' rely on HelpDT keeping HelpQry's SELECT order.
                vReturn.SRecNo = Trim(HelpDT.Rows(0).Item("RecSno"))
                vReturn.Finyear = Val(HelpDT.Rows(0).Item("Finyear"))
                vReturn.RecNo = Val(HelpDT.Rows(0).Item(2))
                vReturn.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                vReturn.PoNo = Val(HelpDT.Rows(0).Item("PONO"))
                vReturn.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                vReturn.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                ' Appending "" turns a database NULL into an empty string before Trim. Columns
                ' trimmed without it, such as PurNo or Company, throw on NULL and land in the
                ' Catch.
                vReturn.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                vReturn.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                vReturn.Vendor = Trim(HelpDT.Rows(0).Item(5))
                vReturn.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                vReturn.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                vReturn.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                vReturn.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                vReturn.DcNo = Trim(HelpDT.Rows(0).Item("DcNo") & "")
                vReturn.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                vReturn.Company = Trim(HelpDT.Rows(0).Item("Company"))
                ' ToUnit holds the order's CompanyID in the J branch and the purchase header's
                ' CompanyID otherwise; Val turns it into a number.
                vReturn.ToUnit = Val(HelpDT.Rows(0).Item("toUnit"))

            End If
        Catch ex As Exception
            vReturn.ret = False
            ' If reading a column fails, the error is shown and ret is set back to False.
            MsgBox(ex.ToString)
        End Try
        Return vReturn
    End Function

    ''' <summary>
    ''' Multi-receipt variant with a single query: there is no Type switch and no PoClose filter, so
    ''' receipts against closed purchase orders are listed too. PurNo and PONO are selected as
    ''' constant 0, and Curr, PoDt and DelDt as empty text, so those result fields come back as 0 or
    ''' blank.
    ''' </summary>
    Public Function MultiFabRecHelp(ByVal DefText As String, ByVal StrCond As String) As FabGrType

        ' ReDim(18) makes nineteen slots, but only 0 through 17 are filled; index 18 keeps its
        ' element type's default.
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)
        StrColName(0) = "RecsNo"
        StrColName(1) = "Finyear"
        StrColName(2) = "R.RecNO"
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
        StrColName(16) = "ToUnit"
        StrColName(17) = "company"

        StrColCap(0) = "GRNo"
        StrColCap(1) = "finyear"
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
        StrColCap(16) = "ToUnit"
        StrColCap(17) = "Company"

        ' Unlike FabRecHelp, the widths here do not depend on StrCond: vendor and company are
        ' always 150 wide, and PurNo is 0.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 50
        StrColWidth(4) = 100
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
        StrColWidth(16) = 0
        StrColWidth(17) = 150

        ' StrCond follows "P.CompanyID=C.CompanyID " and the ORDER BY is passed as a separate
        ' argument. The join Q.OrderID=S.OrderID ties the order detail to the fabric spec rows.
        HelpQry = String.Concat(" Select distinct R.Recsno,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt, " & _
    " G.AccName as Vendor,G.AccId as vendorId,'' as Curr, " & _
 " P.PurType, P.PoType,'' as PODt,'' as DelDt,R.DCNO,R.Remarks,0 as Purno,0 as PONO,C.CompanyID as ToUnit,C.Company  " & _
 " from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F,tblFabRecHdr R,tblFabRecDtl RD,tblCompanyMst C" & _
 " Where G.AccID=P.VendorId And F.PONO=P.PONO And F.SPNO=S.SPNO And RD.PONO=P.PONO And R.REcNo=RD.RecNo and Q.OrderID=S.OrderID And P.CompanyID=C.CompanyID " & StrCond, " Order by R.RecNO desc ")
        Dim Dbhelp As New frmHelp
        Dim vReturn As FabGrType
        If Dbhelp.PopulateControls(0, "Fabric Receipt Help", 1, Trim(DefText), True) = True Then
            Dbhelp.ShowDialog()
        End If
        Dbhelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                vReturn.ret = True
                ' SRecNo and PurNo pass through Val here, not Trim as in FabRecHelp. PurNo is the
                ' constant 0 from the query, so it becomes 0.
                vReturn.SRecNo = Val(HelpDT.Rows(0).Item("RecsNo"))
                vReturn.Finyear = Val(HelpDT.Rows(0).Item("Finyear"))
                vReturn.RecNo = Val(HelpDT.Rows(0).Item(2))
                vReturn.PurNo = Val(HelpDT.Rows(0).Item("PurNo"))
                vReturn.PoNo = Val(HelpDT.Rows(0).Item("PONO"))
                vReturn.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                vReturn.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                vReturn.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                vReturn.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                vReturn.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                vReturn.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                vReturn.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                vReturn.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                vReturn.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                vReturn.DcNo = Trim(HelpDT.Rows(0).Item("DcNo") & "")
                vReturn.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                vReturn.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                vReturn.Company = Trim(HelpDT.Rows(0).Item("company"))
            End If
        Catch ex As Exception
            vReturn.ret = False
            MsgBox(ex.ToString)
        End Try
        Return vReturn
    End Function

    ''' <summary>
    ''' Trim-goods counterpart of FabRecHelp over the tblTrim tables, returning a TrimGrType that
    ''' carries CompanyId as well as ToUnit. Type "J" again switches to receipts of type J or B
    ''' against order lines, where Vendor is blank and PoNo and ToUnit are 0. Otherwise PoClose='N'
    ''' applies and ToUnit comes from the purchase header.
    ''' </summary>
    Public Function TrimRecHelp(ByVal DefText As String, ByVal StrCond As String, Optional ByVal Type As String = "") As TrimGrType
        ' Only indexes 0 to 16 are given names and captions, so 17 and 18 keep their defaults. The
        ' company caption is "C.Company", and the column list carries both company and CompanyID.
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)
        StrColName(0) = "RecSno"
        StrColName(1) = "Finyear"
        StrColName(2) = "R.RecNO"
        StrColName(3) = "RecDt"
        StrColName(4) = "DcDt"
        StrColName(5) = "G.AccName"
        StrColName(6) = "VendorId"
        StrColName(7) = "PoType"
        StrColName(8) = "PoDt"
        StrColName(9) = "DelDt"
        StrColName(10) = "DCNO"
        StrColName(11) = "Remarks"
        StrColName(12) = "P.PONO"
        StrColName(13) = "PurNo"
        StrColName(14) = "company"
        StrColName(15) = "CompanyID"
        StrColName(16) = "ToUnit"
        StrColCap(0) = "Grno"
        StrColCap(1) = "Finyear"
        StrColCap(2) = "RecNO"
        StrColCap(3) = "RecDt"
        StrColCap(4) = "DcDt"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "PoType"
        StrColCap(8) = "PoDt"
        StrColCap(9) = "DelDt"
        StrColCap(10) = "DCNO"
        StrColCap(11) = "Remarks"
        StrColCap(12) = "PONO"
        StrColCap(13) = "PurNo"
        StrColCap(14) = "C.Company"
        StrColCap(15) = "companyID"
        StrColCap(16) = "Tounit"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        ' No CompareMethod is given, but StrCond is lowercased first, so any case still matches. A
        ' condition naming accid sets the vendor width to 0, otherwise 200.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 200
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 50
        StrColWidth(9) = 50
        StrColWidth(10) = 50
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 50
        ' A condition naming tounit sets the company name width to 0, otherwise 100.
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(14) = 0
        Else
            StrColWidth(14) = 100
        End If

        StrColWidth(15) = 0
        StrColWidth(16) = 0
        If Type = "J" Then
            HelpQry = " Select Distinct R.RecSNo,r.Finyear,r.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt, " & _
         " '' as Vendor,0 as vendorId, 'J' as PoType,'' as PODt,'' as DelDt,R.DCNO,R.Remarks as Remarks,0 as PoNo,'' as PurNo,C.company,C.CompanyID,0 as Tounit " & _
         " from tblTrimrechdr R,tblTrimRecDtl RD,tblTrimspec S,tblOrderDtl Q,tblcompanyMst c " & _
         " Where RecType in ('J','B') And r.RecNo=Rd.Recno And RD.PoSlNo=s.SPNo And R.PoNo=Q.OrderId  " & _
         " And c.CompanyID=Q.CompanyID And Q.OrderID=s.OrderID " & StrCond & " Order by R.recno desc"
        Else
            ' Besides the joins used for fabric, RD.PoslNo=F.PoSlNo ties each receipt line to its
            ' own purchase line. ToUnit here is P.ToUnit, not the company id.
            HelpQry = String.Concat(" Select distinct RecSNo,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt, " & _
        "  G.AccName as Vendor,G.AccId as vendorId, P.PoType,convert(char(10),P.PODt,103) as PODt,Convert(char(10),P.DelDt,103) as DelDt," & _
    "R.DCNO,R.Remarks,R.PONO,P.PurNo,C.Company,c.CompanyID,P.ToUnit   from tblTrimPurHdr P,tblOrderDtl Q,tblGenMst G,tblTrimSpec S,tblTrimpurDtl F," & _
    "tblTrimRecHdr R,tblTrimRecDtl RD,tblCompanyMst C   Where G.AccID = P.VendorId And F.PONO = P.PONO And P.PoClose='N' and F.SPNO = S.SPNO And RD.PONO = P.PONO " & _
    "And R.REcNo = RD.RecNo And C.companyID=P.CompanyID And RD.PoslNo=F.PoSlNo " & StrCond, " Order by R.RecNO desc")
        End If

        Dim Dbhelp As New frmHelp
        Dim vReturn As TrimGrType
        If Dbhelp.PopulateControls(0, "Trim Receipt Help", 1, Trim(DefText), True) = True Then
            Dbhelp.ShowDialog()
        End If
        Dbhelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                vReturn.ret = True
                vReturn.RecSNo = Val(HelpDT.Rows(0).Item("RecsNo"))
                vReturn.RecNo = Val(HelpDT.Rows(0).Item(2))
                ' Index 12 is PoNo in both SELECT lists (constant 0 for J, R.PONO otherwise), and
                ' index 14 is the company name. These positional reads hold only while that column
                ' order stays the same.
                vReturn.PoNo = Val(HelpDT.Rows(0).Item(12))
                vReturn.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                vReturn.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                vReturn.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                vReturn.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                vReturn.Vendor = Trim(HelpDT.Rows(0).Item(5))
                vReturn.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                vReturn.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                vReturn.DcNo = Trim(HelpDT.Rows(0).Item("DcNo") & "")
                vReturn.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                vReturn.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                vReturn.Company = Trim(HelpDT.Rows(0).Item(14))
                ' CompanyId and ToUnit differ: CompanyID is joined through the order (J) or the
                ' purchase header, while ToUnit is 0 for J and P.ToUnit otherwise.
                vReturn.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                vReturn.ToUnit = Val(HelpDT.Rows(0).Item("TOUnit"))

            End If
        Catch ex As Exception
            vReturn.ret = False
            MsgBox(ex.ToString)
        End Try
        Return vReturn
    End Function


End Class
End Namespace
