' Lets the user pick one record from a lookup dialog: a trim receipt, an open fabric purchase
' order, an order process or a process master row. Each function first resizes and fills the
' StrColName, StrColCap and StrColWidth arrays and sets HelpQry. It then creates a frmHelp, calls
' PopulateControls and shows the form modally only when that call returns True. Afterwards it
' copies the first row of HelpDT into the function's typed result and sets Ret to True when a row
' was read. None of these shared values is passed as an argument, so they are set before the form
' is created, and HelpDT is read right after the form closes.
Option Strict Off
Option Explicit On

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Looks up a trim receipt joined to its open purchase order, vendor and company, and returns
    ''' the chosen row. StrCond is appended as extra SQL after the join conditions, and its text
    ''' also decides which columns get a width.
    ''' </summary>
    Public Function TrimGenRecHelp(ByVal DefText As String, ByVal StrCond As String) As TrimGrType
        ' ReDim without Preserve clears the three arrays, so nothing from an earlier lookup's
        ' column setup remains.
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)

        StrColName(0) = "Recsno"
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

        StrColCap(0) = "GrNo"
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

        ' The index of each width matches the entry at the same index in StrColName and StrColCap.
        ' Several columns get zero width but are still selected so they can be copied into the
        ' result.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        ' The check is a substring test on lowercased text. For example, a condition of " And
        ' G.AccID=12" contains "accid", so the Vendor column gets zero width when the lookup is
        ' already limited to one vendor.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 200
        End If

        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 50
        StrColWidth(13) = 0
        StrColWidth(14) = 50
        StrColWidth(15) = 0
        ' As with the vendor check, any StrCond that mentions "tounit" in any letter case sets the
        ' Company column width to 0.
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(16) = 0
        Else
            StrColWidth(16) = 100
        End If

        StrColWidth(17) = 0
        StrColWidth(18) = 0
        ' Because StrCond follows the join conditions directly, it must begin with " And ". SQL
        ' Server date style 103 formats the dates as dd/mm/yyyy text. The detail-table joins
        ' repeat each receipt header once per matching line, and DISTINCT collapses those repeats.
        ' Rows are sorted by receipt number, highest first.
        HelpQry = " Select distinct RecSNo,R.Finyear,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, " _
                 & " convert(char(10),R.DcDt,103) as DcDt,G.AccName as Vendor,  " _
                 & " G.AccId as vendorId,P.Curr, " _
                 & " P.PurType, P.PoType, " _
                 & " convert(char(10),P.PODt,103) as PODt, " _
                 & " Convert(char(10),P.DelDt,103) as DelDt,R.DCNO,R.Remarks,P.PurNo,R.PONO,C.Company,C.CompanyID,ToUnit" _
                 & "    from tblTrimPurHdr P,tblGenMst G,tblTrimpurDtl F,tblTrimRecHdr R ,tblTrimRecDtl RD,tblCompanyMst C " _
                 & " Where G.AccID=P.VendorId And F.PONO=P.PONO " _
                 & " And P.PoClose='N' and RD.PONO=P.PONO And RD.REcNo=R.RecNo And F.PoslNo=Rd.PosLNO and C.CompanyID=P.CompanyID " & StrCond & " Order by R.RecNO desc "
        Dim FormHelp As New frmHelp
        With FormHelp
            ' When PopulateControls returns False, the dialog is not shown, but HelpDT is still
            ' read below.
            If .PopulateControls(1, "Grey Receipt Help", 1, Trim(DefText), True) Then
                .ShowDialog()
            End If

            Try
                ' With no rows in HelpDT, the function returns its result without setting any
                ' field.
                If HelpDT.Rows.Count <> 0 Then
                    ' Ret is set before any field is read. If a later Trim or Val throws, for
                    ' example on a NULL column, the message is shown and the function returns with
                    ' Ret set back to False.
                    TrimGenRecHelp.ret = True
                    TrimGenRecHelp.RecSNo = Val(HelpDT.Rows(0).Item("RecSno"))
                    TrimGenRecHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                    TrimGenRecHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                    ' Index 15 is the position of R.PONO in HelpQry's select list. Reading this
                    ' column by position depends on that list keeping its order.
                    TrimGenRecHelp.PoNo = Val(HelpDT.Rows(0).Item(15))
                    TrimGenRecHelp.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                    ' Concatenating "" turns a NULL DelDt into an empty string before Trim runs,
                    ' so a missing value does not end the copy.
                    TrimGenRecHelp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt") & "")
                    TrimGenRecHelp.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                    TrimGenRecHelp.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                    ' Index 5 is the column aliased as Vendor, which holds G.AccName.
                    TrimGenRecHelp.Vendor = Trim(HelpDT.Rows(0).Item(5))
                    TrimGenRecHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                    TrimGenRecHelp.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                    TrimGenRecHelp.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                    TrimGenRecHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                    TrimGenRecHelp.DcNo = Trim(HelpDT.Rows(0).Item("DcNo") & "")
                    TrimGenRecHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")

                    TrimGenRecHelp.Company = Trim(HelpDT.Rows(0).Item("Company"))
                    TrimGenRecHelp.CompanyId = Val(HelpDT.Rows(0).Item("CompanyID"))
                    TrimGenRecHelp.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                End If
            Catch ex As Exception
                TrimGenRecHelp.ret = False
                MsgBox(ex.ToString)
            End Try
            ' Dispose runs after HelpDT has been read, on both the normal path and the exception
            ' path.
            .Dispose()
        End With

    End Function

    ''' <summary>
    ''' Looks up an open fabric purchase order (POClose='N') with its vendor and returns the chosen
    ''' header fields. StrCond is appended after the join conditions and before ORDER BY, so it must
    ''' begin with " And ".
    ''' </summary>
    Public Function FabPORecHelp(ByVal DefText As String, ByVal StrCond As String) As FabPOType
        ' The arrays are sized to 13 entries, but only indexes 0 to 10 are filled below.
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        StrColName(0) = "PurNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "PONO"
        StrColName(3) = "PODt"
        StrColName(4) = "DelDt"
        StrColName(5) = "Reference"
        StrColName(6) = "Vendor"
        StrColName(7) = "VendorId"
        StrColName(8) = "Curr"
        StrColName(9) = "PurType"
        StrColName(10) = "PoType"

        StrColCap(0) = "PurNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "PONO"
        StrColCap(3) = "PODT"
        StrColCap(4) = "DelDt"
        StrColCap(5) = "Reference"
        StrColCap(6) = "Vendor"
        StrColCap(7) = "VendorId"
        StrColCap(8) = "Curr"
        StrColCap(9) = "PurType"
        StrColCap(10) = "POType"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 200
        StrColWidth(5) = 200
        StrColWidth(6) = 300
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        ' DISTINCT removes the repeated header rows that the detail and spec joins produce. Rows
        ' come back with the highest PONO first.
        HelpQry = " Select distinct PurNo,Finyear,P.PONO,convert(char(10),P.PODt,103) as PODt," _
                  & "Convert(char(10),P.DelDt,103) as DelDt, " _
                  & " P.Reference,G.AccName as Vendor,G.AccId as vendorId,P.Curr, " _
                  & " P.PurType, P.PoType from tblFabPurHdr P,tblOrderDtl Q,tblGenMst G,tblFabSpec S,tblFabpurDtl F" _
                  & " Where G.AccID=P.VendorId And F.PONO=P.PONO And F.SPNO=S.SPNO And P.POClose='N'" _
                  & StrCond & " Order by P.PONO desc "

        Dim FormHelp As New frmHelp
        With FormHelp
            ' The first argument here is 0, while the trim receipt and process lookups pass 1.
            If .PopulateControls(0, "Fabric Purchase Help", 1, Trim(DefText), True) Then
                .ShowDialog()
            End If

            Try
                If HelpDT.Rows.Count <> 0 Then
                    FabPORecHelp.Ret = True
                    FabPORecHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                    ' As above, a NULL in any of these columns ends the copy in the Catch, which
                    ' sets Ret back to False.
                    FabPORecHelp.Finyear = Val(HelpDT.Rows(0).Item("FinYear"))
                    FabPORecHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                    FabPORecHelp.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                    FabPORecHelp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                    ' Of these fields, only Reference is guarded against NULL with & "".
                    FabPORecHelp.Reference = Trim(HelpDT.Rows(0).Item("Reference") & "")
                    FabPORecHelp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                    FabPORecHelp.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                    FabPORecHelp.Curr = Trim(HelpDT.Rows(0).Item("Curr"))
                    FabPORecHelp.PurType = Trim(HelpDT.Rows(0).Item("PurType"))
                    FabPORecHelp.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                End If
            Catch ex As Exception
                FabPORecHelp.Ret = False
                MsgBox(ex.ToString)
            End Try
            .Dispose()
        End With

    End Function

    ''' <summary>
    ''' Lists order and process pairs from OrderProcessView and returns the chosen pair. This lookup
    ''' takes no default text, so an empty string is passed to PopulateControls.
    ''' </summary>
    Public Function OrderProcessHelp(ByVal StrCond As String) As OrderProcessType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)

        StrColName(0) = "OrderId"
        StrColName(1) = "ProcessId"
        StrColName(2) = "Process"
        StrColName(3) = "ProcessType"

        StrColCap(0) = "Order Id"
        StrColCap(1) = "Process ID"
        StrColCap(2) = "Process"
        StrColCap(3) = "Process Type"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 400
        StrColWidth(3) = 120

        HelpQry = " Select OrderId,ProcessID,PRocess,ProcessType From   OrderProcessView "
        ' In this lookup, StrCond is a bare condition placed after "Where 1=1 and". For example,
        ' "OrderId=7" gives "... Where 1=1 and OrderId=7". An empty StrCond leaves the query
        ' without a Where clause, so every row is returned.
        If StrCond <> "" Then
            HelpQry = HelpQry & " Where 1=1 and " & StrCond
        End If

        Dim FormHelp As New frmHelp
        With FormHelp
            If .PopulateControls(2, "Order-Process Help", 1, "", True) Then
                .ShowDialog()
            End If

            Try
                If HelpDT.Rows.Count <> 0 Then
                    OrderProcessHelp.Ret = True
                    ' These values are assigned without Trim or Val, so any type change happens
                    ' through late-bound conversion under Option Strict Off.
                    OrderProcessHelp.OrderID = HelpDT.Rows(0).Item("OrderId")
                    OrderProcessHelp.ProcessId = HelpDT.Rows(0).Item("ProcessId")
                    OrderProcessHelp.Process = HelpDT.Rows(0).Item("PRocess")
                    OrderProcessHelp.ProcessType = HelpDT.Rows(0).Item("PRocessType")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            .Dispose()
        End With

    End Function

    ''' <summary>
    ''' Lists every row of tblProcessMst, with no extra condition, and returns the chosen process
    ''' with all its flags and names. The optional StrDefText is trimmed and passed to the dialog as
    ''' its starting text.
    ''' </summary>
    Public Function ProcessMstHelp(Optional ByVal StrDefText As String = "") As ProcessMstType
        ReDim StrColName(15)
        ReDim StrColCap(15)
        ReDim StrColWidth(15)
        StrColName(0) = "ProcessId"
        StrColName(1) = "Process"
        StrColName(2) = "ShCode"
        StrColName(3) = "Type"
        StrColName(4) = "JobWork"
        StrColName(5) = "POAllow"
        StrColName(6) = "RecAllow"
        StrColName(7) = "IssueAllow"
        StrColName(8) = "SpecName"
        StrColName(9) = "PoName"
        StrColName(10) = "RecName"
        StrColName(11) = "RetName"
        StrColName(12) = "QcName"
        StrColName(13) = "IssName"
        StrColName(14) = "PoApp"
        StrColName(15) = "GarmentType"

        StrColCap(0) = "Process Id"
        StrColCap(1) = "Process"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Type"
        StrColCap(4) = "JobWork"
        StrColCap(5) = "POAllow"
        StrColCap(6) = "RecAllow"
        StrColCap(7) = "IssueAllow"
        StrColCap(8) = "SpecName"
        StrColCap(9) = "PoName"
        StrColCap(10) = "RecName"
        StrColCap(11) = "RetName"
        StrColCap(12) = "QcName"
        StrColCap(13) = "IssName"
        StrColCap(14) = "PoApp"
        StrColCap(15) = "Garment Type"

        ' Only Process, ShCode and Type get a width above zero. The remaining columns are still
        ' selected so they can be copied into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 180
        StrColWidth(2) = 180
        StrColWidth(3) = 160
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0

        ' The CASE expressions return display text instead of the stored codes. For example, Type
        ' 'T' becomes 'Trim', and any other value, including NULL, falls through to 'Yarn'.
        ' JobWork and PoApp give 'Yes' only for 'Y', so NULL becomes 'No'.
        HelpQry = "Select ProcessId,Process,ShCode, " _
               & "(Case when type='F' then 'Fabric' Else(Case When Type = 'T' then 'Trim' Else 'Yarn' End ) End) as Type, " _
               & "(Case when JobWork='Y' then 'Yes' Else 'No' End) as JobWork, POAllow,RecAllow,IssueAllow,SpecName,PoName,RecName,RetName,QcName,IssName, " _
               & "(Case when PoApp='Y' then 'Yes' Else 'No' End) as PoApp,GarmentType " _
               & "From tblProcessMst"

        Dim FormHelp As New frmHelp
        With FormHelp
            If .PopulateControls(1, "Process Help", 1, Trim(StrDefText), True) Then
                .ShowDialog()
            End If
            Try
                If HelpDT.Rows.Count <> 0 Then
                    ' Ret is set first. A failed assignment below shows the exception and sets
                    ' Ret back to False.
                    ProcessMstHelp.Ret = True
                    ' Fields with & "" become empty strings when NULL. The others are assigned
                    ' directly from the row.
                    ProcessMstHelp.ProcessId = HelpDT.Rows(0).Item("ProcessId")
                    ProcessMstHelp.Process = HelpDT.Rows(0).Item("Process")
                    ProcessMstHelp.ShCode = HelpDT.Rows(0).Item("ShCode") & ""
                    ' Type, JobWork and PoApp receive the CASE text ('Fabric', 'Yes' and so on),
                    ' not the stored single-letter codes.
                    ProcessMstHelp.Type = HelpDT.Rows(0).Item("Type")
                    ProcessMstHelp.JobWork = HelpDT.Rows(0).Item("JobWork")
                    ProcessMstHelp.POAllow = HelpDT.Rows(0).Item("PoAllow")
                    ProcessMstHelp.RecAllow = HelpDT.Rows(0).Item("RecAllow")
                    ProcessMstHelp.IssueAllow = HelpDT.Rows(0).Item("IssueAllow")
                    ProcessMstHelp.SpecName = HelpDT.Rows(0).Item("SpecName") & ""
                    ProcessMstHelp.POName = HelpDT.Rows(0).Item("POName") & ""
                    ProcessMstHelp.RecName = HelpDT.Rows(0).Item("RecName") & ""
                    ProcessMstHelp.RetName = HelpDT.Rows(0).Item("RetName") & ""
                    ProcessMstHelp.QcName = HelpDT.Rows(0).Item("QcName") & ""
                    ProcessMstHelp.IssName = HelpDT.Rows(0).Item("IssName") & ""
                    ProcessMstHelp.PoApp = HelpDT.Rows(0).Item("PoApp")
                    ProcessMstHelp.GarmentType = HelpDT.Rows(0).Item("GarmentType") & ""
                End If
            Catch ex As Exception
                ProcessMstHelp.Ret = False
                MsgBox(ex.ToString)
            End Try
            .Dispose()
        End With
    End Function


End Class
End Namespace
