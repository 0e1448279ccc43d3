' Runs lookup dialogs for fabric purchase orders, finished- and grey-fabric allocations and trim
' purchase orders, and returns the row the user picked. Each function first fills the class-level
' StrColName, StrColCap and StrColWidth arrays and the SQL text HelpQry. It then opens a modal
' frmHelp, disposes it, and copies row 0 of the shared HelpDT into a typed record whose Ret flag
' tells whether a row was found. These fields are shared, so the setup must come before
' PopulateControls, the read must come after the dialog, and each call overwrites the previous
' call's values. Callers pass extra SQL in StrCond, which is pasted verbatim into the WHERE
' clause.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Looks up a fabric purchase order. StrCond must start with a space and "and" (for example "
    ''' and G.AccID=12") because it is glued straight after the last join condition. blnPoClose
    ''' defaults to True, which limits the list to open orders.
    ''' </summary>
    Public Function FabPOHelp(Byval DefText As String, Byval StrCond As String, Optional ByVal blnPoClose As Boolean = True) As FabPOType
        ' New Object(16) creates 17 slots, numbered 0 to 16. Entries 0 to 15 line up, in order,
        ' with the 16 columns of the SELECT below.
        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}

        StrColName(0) = "P.PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "P.PoNo"
        StrColName(3) = "P.PODt"
        StrColName(4) = "P.DelDt"
        StrColName(5) = "P.Reference"
        StrColName(6) = "AccName"
        StrColName(7) = "AccID"
        StrColName(8) = "P.Curr"
        StrColName(9) = "PP.Purno"
        StrColName(10) = "ProcessPoNo"
        StrColName(11) = "P.Source"
        StrColName(12) = "PurType"
        StrColName(13) = "PoType"
        StrColName(14) = "CompanyID"
        StrColName(15) = "Company"

        StrColCap(0) = "PO No"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "Po No"
        StrColCap(3) = "PO Date"
        StrColCap(4) = "Del Date"
        StrColCap(5) = "Reference"
        StrColCap(6) = "Vendor"
        StrColCap(7) = "VendorId"
        StrColCap(8) = "Curr"
        StrColCap(9) = "ProcessPurNo"
        StrColCap(10) = "ProcessPO"
        StrColCap(11) = "Source"
        StrColCap(12) = "PurType"
        StrColCap(13) = "POType"
        StrColCap(14) = "CompanyID"
        StrColCap(15) = "company"

        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 200
        StrColWidth(5) = 200
        ' CompareMethod.Text ignores case, so the mixed-case "acciD" still matches. With StrCond "
        ' and G.AccID=12", the vendor column gets width 0 because the filter already fixes the
        ' vendor.
        If InStr(LCase(StrCond), "acciD", CompareMethod.Text) > 0 Then
            StrColWidth(6) = 0
        Else
            StrColWidth(6) = 300
        End If
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 200
        StrColWidth(10) = 0
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        ' The company column is treated the same way: a condition on c.companyid gives it width 0.
        If InStr(LCase(StrCond), "c.companyid", CompareMethod.Text) > 0 Then
            StrColWidth(15) = 0
        Else
            StrColWidth(15) = 100
        End If

        ' This is appended after the width checks, so the added PoClose text never affects which
        ' columns get a width.
        If blnPoClose = True Then
            StrCond &= " and P.PoClose='N'"
        End If
        ' Joining the detail and spec tables repeats each header once per detail line, and
        ' Distinct collapses the repeats. The =* join keeps purchase orders that have no matching
        ' process PO, and ISNULL turns the missing PurNo into 0. Style 103 formats the dates as
        ' dd/mm/yyyy text.
        HelpQry = " Select Distinct P.PurNo as PurNo,P.Finyear as Finyear,P.PoNo as PoNO,convert(char(10),P.PODt,103) as PODt," & _
        "Convert(char(10),P.DelDt,103) as DelDt,  P.Reference,G.AccName,G.AccId,P.Curr,isnull(PP.PurNo,0) as ProcessPurNo, " & _
        " isnull(P.ProcessPoNo,0) as ProcessPoNo, P.Source, P.PurType, P.PoType,C.CompanyID,C.Company " & _
        " from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F,tblCompanyMst C,tblFabPurhdr PP " & _
        " Where G.AccID=P.VendorId And F.PONO=P.PONO " & _
        " And S.SPNo=F.SPNO And C.CompanyID=P.CompanyID And PP.PoNo=*P.ProcessPoNo" & _
               StrCond & " Order by P.PONO desc "

        Dim FrmObj As New frmHelp
        Dim Retpara As FabPOType
        ' HelpDT is read below even when PopulateControls returns False and the dialog never
        ' opens.
        If FrmObj.PopulateControls(0, "Fabric Purchase Help", 1, DefText, True) Then
            FrmObj.ShowDialog()
        End If
        FrmObj.Dispose()
        Try
            ' Unlike the other lookups here, this one has no Else branch, so Ret is not assigned
            ' when the table is empty.
            If HelpDT.Rows.Count <> 0 Then
                Retpara.Ret = True
                Retpara.PurNo = VB.Trim(HelpDT.Rows(0)(0))
                Retpara.Finyear = Val(HelpDT.Rows(0)("FinYear"))
                Retpara.PONO = Val(HelpDT.Rows(0)(2))
                Retpara.PoDt = VB.Trim(HelpDT.Rows(0)(3))
                ' Appending "" turns a DBNull DelDt or Reference into an empty string before Trim.
                ' Columns read without this throw on NULL and end up in the Catch block.
                Retpara.DelDt = VB.Trim(HelpDT.Rows(0)(4) & "")
                Retpara.Reference = VB.Trim(HelpDT.Rows(0)(5) & "")
                Retpara.Vendor = VB.Trim(HelpDT.Rows(0)("AccName"))
                Retpara.vendorId = Val(HelpDT.Rows(0)("AccId"))
                Retpara.Curr = VB.Trim(HelpDT.Rows(0)(8))
                Retpara.ProcessPurNo = Val(HelpDT.Rows(0)(9))
                ' ProcessPoNo is kept as trimmed text, while ProcessPurNo goes through Val. A PO
                ' with no process order therefore gives the string "0" and the number 0.
                Retpara.ProcessPoNo = VB.Trim(HelpDT.Rows(0)("ProcessPoNo"))
                Retpara.Source = VB.Trim(HelpDT.Rows(0)(11))
                Retpara.PurType = VB.Trim(HelpDT.Rows(0)("PurType"))
                Retpara.PoType = VB.Trim(HelpDT.Rows(0)("PoType"))
            End If
        Catch ex As Exception
            ' Fields already copied before the failing column keep their values; only Ret is
            ' forced to False.
            Retpara.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Retpara
    End Function
    ''' <summary>
    ''' Looks up a finished-fabric allocation together with its work order, company and account.
    ''' StrDefHelpName becomes the dialog's title text. StrCond must begin with " and".
    ''' </summary>
    Public Function FinFabricAllocation_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As FinFabricAllocation_Type
        ' These arrays have 12 slots. Only slots 0 to 8 get names and captions, matching the nine
        ' SELECT columns, while widths are set up to slot 10.
        StrColName = New Object(11) {}
        StrColCap = New Object(11) {}
        StrColWidth = New Object(11) {}

        StrColName(0) = "FinFabric_Allocation_Id"
        StrColName(1) = "FinFabric_Allocation_No"
        StrColName(2) = "FinFabric_Allocation_Date"
        StrColName(3) = "WoNo"
        StrColName(4) = "WoDt"
        StrColName(5) = "CompanyId"
        StrColName(6) = "Company"
        StrColName(7) = "AccName"
        StrColName(8) = "AccId"

        StrColCap(0) = "Allocation Id"
        StrColCap(1) = "Allocation No"
        StrColCap(2) = "Date"
        StrColCap(3) = "Wo No"
        StrColCap(4) = "Wo Date"
        StrColCap(5) = "CompanyId"
        StrColCap(6) = "Company"
        StrColCap(7) = "Supplier"
        StrColCap(8) = "Id"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 0

        ' "Where 1=1" lets StrCond always begin with "and", even when no other filter is wanted.
        ' The account is joined through tblWoHdr.UnitId. Only the allocation date is converted
        ' with style 103; WoDt comes back as a raw value.
        HelpQry = " Select tblFinFabricAllocationHdr.FinFabric_Allocation_Id,tblFinFabricAllocationHdr.FinFabric_Allocation_No, " & _
                  " Convert(varchar(10),tblFinFabricAllocationHdr.FinFabric_Allocation_Date,103) as FinFabric_Allocation_Date,tblWoHdr.Wono,tblWoHdr.WoDt, tblCompanyMst.CompanyId,tblCompanyMst.Company,tblgenmst.AccName,tblgenmst.AccId From tblFinFabricAllocationHdr,tblWoHdr,tblCompanyMst,tblgenmst " & _
                  " Where 1=1 and tblgenmst.AccId = tblWoHdr.UnitId And tblWoHdr.wono = tblFinFabricAllocationHdr.wono and tblCompanyMst.CompanyId= tblFinFabricAllocationHdr.CompanyId  " & StrCond & " Order by tblFinFabricAllocationHdr.FinFabric_Allocation_Id Desc "

        Dim FrmObj As New frmHelp
        Dim Retpara As FinFabricAllocation_Type
        ' The default text is trimmed here before it is passed to the dialog.
        If FrmObj.PopulateControls(1, StrDefHelpName, 1, VB.Trim(StrDefText), True) Then
            FrmObj.ShowDialog()
        End If
        FrmObj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Retpara.Ret = True
                Retpara.FinFabric_Allocation_Id = Val(HelpDT.Rows(0)(0))
                Retpara.FinFabric_Allocation_No = Val(HelpDT.Rows(0)(1))
                ' The date text is assigned as-is, without Trim.
                Retpara.FinFabric_Allocation_Date = HelpDT.Rows(0)(2)
                ' Val keeps the leading digits and drops anything after them, so "120A" becomes
                ' 120 and text with no leading digits becomes 0.
                Retpara.WorkOrder_No = Val(HelpDT.Rows(0)(3))
                Retpara.WorkOrder_Date = VB.Trim(HelpDT.Rows(0)(4))
                Retpara.CompanyId = Val(HelpDT.Rows(0)(5))
                Retpara.Company = VB.Trim(HelpDT.Rows(0)(6))
                Retpara.Supplier = VB.Trim(HelpDT.Rows(0)(7))
                Retpara.AccId = VB.Trim(HelpDT.Rows(0)(8))
            Else
                ' An empty result gives Ret False, with every other field left at its default.
                Retpara.Ret = False
            End If
        Catch ex As Exception
            Retpara.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Retpara
    End Function
    ''' <summary>
    ''' Looks up a grey-fabric allocation and the dyeing work order it belongs to. StrCond must
    ''' start with " and" and is appended after the join conditions.
    ''' </summary>
    Public Function GreyFabricAllocation_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As GreyFabricAllocation_Type
        StrColName = New Object(9) {}
        StrColCap = New Object(9) {}
        StrColWidth = New Object(9) {}

        StrColName(0) = "GreyFabric_Allocation_Id"
        StrColName(1) = "GreyFabric_Allocation_No"
        StrColName(2) = "GreyFabric_Allocation_Date"
        StrColName(3) = "DP_WorkOrder_Id"
        StrColName(4) = "DP_WorkOrder_No"
        StrColName(5) = "DP_WorkOrder_Date"
        StrColName(6) = "RefNo"
        StrColName(7) = "CompanyId"
        StrColName(8) = "Company"

        StrColCap(0) = "Allocation Id"
        StrColCap(1) = "Allocation No"
        StrColCap(2) = "Date"
        StrColCap(3) = "WO Id"
        StrColCap(4) = "Wo No"
        StrColCap(5) = "Wo Date"
        StrColCap(6) = "Ref No"
        StrColCap(7) = "CompanyId"
        StrColCap(8) = "Company"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80

        ' Only the allocation date is formatted as dd/mm/yyyy text; DP_WorkOrder_Date is returned
        ' unconverted. Every allocation must have a matching work order and company row, or it
        ' drops out of the inner joins.
        HelpQry = " Select tblGreyFabricAllocationHdr.GreyFabric_Allocation_Id,tblGreyFabricAllocationHdr.GreyFabric_Allocation_No, " & _
                  " Convert(varchar(10),tblGreyFabricAllocationHdr.GreyFabric_Allocation_Date,103) as GreyFabric_Allocation_Date,tblDyeWorkOrderHdr.DP_WorkOrder_Id,tblDyeWorkOrderHdr.DP_WorkOrder_No,tblDyeWorkOrderHdr.DP_WorkOrder_Date,tblDyeWorkOrderHdr.RefNo, tblCompanyMst.CompanyId,tblCompanyMst.Company From tblGreyFabricAllocationHdr,tblDyeWorkOrderHdr,tblCompanyMst" & _
                  " Where 1=1 " & _
                  " And tblDyeWorkOrderHdr.DP_WorkOrder_Id = tblGreyFabricAllocationHdr.DP_WorkOrder_Id and tblCompanyMst.CompanyId= tblGreyFabricAllocationHdr.CompanyId " & StrCond & " Order by tblGreyFabricAllocationHdr.GreyFabric_Allocation_Id Desc "


        Dim FrmObj As New frmHelp
        Dim Retpara As GreyFabricAllocation_Type
        If FrmObj.PopulateControls(1, StrDefHelpName, 1, VB.Trim(StrDefText), True) Then
            FrmObj.ShowDialog()
        End If
        FrmObj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Retpara.Ret = True
                Retpara.GreyFabric_Allocation_Id = Val(HelpDT.Rows(0)(0))
                Retpara.GreyFabric_Allocation_No = Val(HelpDT.Rows(0)(1))
                Retpara.GreyFabric_Allocation_Date = VB.Trim(HelpDT.Rows(0)(2))
                Retpara.DP_WorkOrder_Id = Val(HelpDT.Rows(0)(3))
                Retpara.DP_WorkOrder_No = Val(HelpDT.Rows(0)(4))
                Retpara.DP_WorkOrder_Date = VB.Trim(HelpDT.Rows(0)(5))
                ' RefNo is the one field here guarded against NULL with & "". A NULL in any other
                ' Trim column raises and goes to the Catch block.
                Retpara.RefNo = VB.Trim(HelpDT.Rows(0)(6) & "")
                Retpara.CompanyId = Val(HelpDT.Rows(0)(7))
                Retpara.Company = VB.Trim(HelpDT.Rows(0)(8))
            Else
                Retpara.Ret = False
            End If
        Catch ex As Exception
            Retpara.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Retpara
    End Function

    ''' <summary>
    ''' Looks up a trim purchase order. blnPoClose defaults to True, which restricts the list to
    ''' orders whose PoClose is 'N'.
    ''' </summary>
    Public Function GTrimPOHelp(ByVal DefText As String, Byval StrCond As String, Optional ByVal blnPoClose As Boolean = True) As TrimPoHelp
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "PH.PONO"
        StrColName(1) = "PH.PurNo"
        StrColName(2) = "G.AccName"
        StrColName(3) = "PH.VendorId"
        StrColName(4) = "PH.PoDt"
        StrColName(5) = "PH.DelDt"
        StrColName(6) = "C.CompanyID"
        StrColName(7) = "Company"

        StrColCap(0) = "PONO"
        StrColCap(1) = "PurNo"
        StrColCap(2) = "Vendor"
        StrColCap(3) = "Vendorid"
        StrColCap(4) = "PoDt."
        StrColCap(5) = "DelDt."
        StrColCap(6) = "CompanyID"
        StrColCap(7) = "Company"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        ' The vendor column gets width 0 when StrCond filters on g.accid. Lowercasing both sides
        ' and using Text comparison both make the match ignore case.
        If InStr(LCase(StrCond), LCase("g.accid"), CompareMethod.Text) > 0 Then
            StrColWidth(2) = 0
        Else
            StrColWidth(2) = 200
        End If
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        ' This matches any mention of "company", so " and C.CompanyID=3" also gives the company
        ' column width 0.
        If InStr(LCase(StrCond), "company", CompareMethod.Text) > 0 Then
            StrColWidth(7) = 0
        Else
            StrColWidth(7) = 100
        End If

        If blnPoClose = True Then
            StrCond &= " and PH.PoClose='N'"
        End If
        ' No space comes before StrCond, so it must start with one. Distinct removes the repeats
        ' caused by joining one row per tblTrimPurDtl line.
        HelpQry = "select Distinct PH.Pono,Ph.PurNo,G.AccName,PH.Vendorid,PH.Podt,PH.Deldt,C.CompanyID,C.Company from tbltrimpurhdr as PH,tblgenMst as G,tblTrimPurDtl PD,tblCompanyMst C " & _
            "where PH.Vendorid=G.Accid And PD.PONO=PH.PONO and C.CompanyID=PH.CompanyID" & StrCond & " Order by Ph.Pono Desc"

        Dim FrmObj As New frmHelp
        Dim Retpara As TrimPoHelp
        If FrmObj.PopulateControls(1, "Trim Purchase Help", 1, DefText, True) Then
            FrmObj.ShowDialog()
        End If
        FrmObj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Retpara.Ret = True
                ' The SELECT puts Pono first and PurNo second, so PurNo is read from column 1 and
                ' Pono from column 0.
                Retpara.PurNo = Trim(HelpDT.Rows(0)(1))
                Retpara.Pono = Val(HelpDT.Rows(0)(0))
                Retpara.Podt = Trim(HelpDT.Rows(0)(4))
                Retpara.DelDt = Trim(HelpDT.Rows(0)(5) & "")
                Retpara.Vendor = Trim(HelpDT.Rows(0)(2))
                Retpara.Vendorid = Val(HelpDT.Rows(0)(3))
                Retpara.CompanyId = Val(HelpDT.Rows(0)(6))
                Retpara.Company = Trim(HelpDT.Rows(0)(7))
            Else
                Retpara.Ret = False
            End If
        Catch ex As Exception
            Retpara.Ret = False
            ' This message uses the Information style and a fixed caption, unlike the bare MsgBox
            ' calls in the other lookups.
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Trims Po Help")
        End Try
        Return Retpara
    End Function
End Class
End Namespace
