' Builds lookup dialogs for trim returns and for fabric and trim QC records. Each function fills
' the shared column name, caption and width arrays and the HelpQry SQL text, then opens a frmHelp
' dialog. Afterwards it copies the first row of HelpDT into a typed result whose Ret is True only
' when HelpDT holds a row and reading it succeeds. The arrays, HelpQry and HelpDT are used by
' every function here, so each call overwrites the previous setup and must finish it before
' PopulateControls runs. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' TrimRethelp
    ''' </summary>
    Function TrimRetHelp(ByVal DefText As String, ByVal StrCond As String) As TrimRetType
        ' ReDim without Preserve discards the names, captions and widths left by an earlier help
        ' call. A bound of 14 gives indices 0 to 14, of which this function fills 0 to 13.
        ReDim StrColName(14), StrColCap(14), StrColWidth(14) 'Sn
        ' Each StrColName entry pairs by index with StrColCap and StrColWidth, so the three arrays
        ' must be kept in step when a column is added or moved.
        StrColName(0) = "RetSNo" : StrColName(1) = "Finyear"
        StrColName(2) = "RetNO" : StrColName(3) = "RetDt"
        StrColName(4) = "Vendor" : StrColName(5) = "VendorId"
        StrColName(6) = "PONO" : StrColName(7) = "RecsNo"
        StrColName(8) = "RecNo" : StrColName(9) = "Purpose"
        StrColName(10) = "Company" : StrColName(11) = "CompanyID"
        StrColName(12) = "Potype" : StrColName(13) = "PurNo"

        StrColCap(0) = "RetsNo" : StrColCap(1) = "Finyear"
        StrColCap(2) = "RetNo" : StrColCap(3) = "RetDt"
        StrColCap(4) = "Vendor" : StrColCap(5) = "VendorID"
        StrColCap(6) = "PONO" : StrColCap(7) = "RecsNO"
        StrColCap(8) = "RecNo" : StrColCap(9) = "Purpose"
        StrColCap(10) = "Company" : StrColCap(11) = "CompanyID"
        StrColCap(12) = "Potype" : StrColCap(13) = "PurNo"

        StrColWidth(0) = 100 : StrColWidth(1) = 0
        StrColWidth(2) = 0 : StrColWidth(3) = 150
        StrColWidth(4) = 200 : StrColWidth(5) = 100
        StrColWidth(6) = 0 : StrColWidth(7) = 80
        StrColWidth(8) = 0 : StrColWidth(9) = 80
        StrColWidth(10) = 0 : StrColWidth(11) = 180
        StrColWidth(12) = 0 : StrColWidth(13) = 100

        ' Style 103 of convert renders the date as dd/mm/yyyy in 10 characters, so RetDt arrives
        ' as text. StrCond is pasted after the join conditions and before Order by, so it must be
        ' empty or begin with And. An empty StrCond lists every joined return, newest RetNo first.
        HelpQry = " Select RetSNo,T.Finyear,RetNo,convert(char(10),T.RetDt,103) as RetDt,G.AccName as Vendor,G.AccID as vendorID, " & _
                  " P.PONO,D.RecsNo, D.RecNo, T.Purpose, C.Company, C.CompanyID, P.PoType,P.PurNo  from tblTrimRethdr T,tblTrimPurhdr P,tblTrimRecHdr D," & _
                  "tblGenMst G,tblCompanyMst C  Where D.RecNo = T.RecNo And D.PONO = P.PONO And P.VendorId = G.AccID And P.CompanyID = C.CompanyId " & StrCond & " Order by RetNo Desc "

        Dim RetVals As New TrimRetType
        Dim ObjFrmHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True; when it returns False,
        ' HelpDT is still read below.
        If ObjFrmHelp.PopulateControls(0, "Trim Return Help", 1, Trim(DefText), True) = True Then
            ObjFrmHelp.ShowDialog()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' explicitly.
        ObjFrmHelp.Dispose()
        Try
            ' Only the first row of HelpDT is copied; with no rows RetVals keeps its defaults and
            ' Ret stays False.
            If HelpDT.Rows.Count <> 0 Then
                RetVals.Ret = True
                ' DataRow lookups by name fall back to case-insensitive matching, so "RetsNo"
                ' finds the RetSNo column. Val turns the cell into a number, giving 0 for text
                ' with no leading digits.
                RetVals.RetsNo = Val(HelpDT.Rows(0).Item("RetsNo"))
                RetVals.RetNo = Val(HelpDT.Rows(0).Item("RetNO"))
                RetVals.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                RetVals.RecsNo = Val(HelpDT.Rows(0).Item("RecsNo"))
                RetVals.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                RetVals.RetDt = Trim(HelpDT.Rows(0).Item("RetDt"))
                RetVals.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                RetVals.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                RetVals.Company = Trim(HelpDT.Rows(0).Item("Company"))
                RetVals.CompanyID = Val(HelpDT.Rows(0).Item("CompanyID"))
                ' Concatenating with "" turns a DBNull Purpose into an empty string before Trim,
                ' so a null purpose does not reach the Catch.
                RetVals.Purpose = Trim(HelpDT.Rows(0).Item("Purpose") & "")
                RetVals.PoType = Trim(HelpDT.Rows(0).Item("Potype"))
                RetVals.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
            End If
        Catch ex As Exception
            ' A DBNull field passed to Trim or a missing column throws. The message is shown and
            ' an empty RetVals is returned with Ret left at its default.
            MsgBox(ex.ToString)
            RetVals = New TrimRetType
        End Try
        Return RetVals
    End Function

    ''' <summary>
    ''' FabQcHelp
    ''' </summary>
    Function FabQcHelp(ByVal Type As Long, ByVal DefText As String, ByVal StrCond As String) As FabQcType
        ReDim StrColName(14), StrColCap(14), StrColWidth(14) 'Sn
        StrColName(0) = "QcSNo" : StrColName(1) = "QcNO"
        StrColName(2) = "QcDt" : StrColName(3) = "G.AccName"
        StrColName(4) = "VendorId" : StrColName(5) = "Remarks"
        StrColName(6) = "RecSNo" : StrColName(7) = "RecNO"
        StrColName(8) = "RecDt" : StrColName(9) = "DcDt"
        StrColName(10) = "PurNo" : StrColName(11) = "PoNo"
        StrColName(12) = "PoType" : StrColName(13) = "Tounit" : StrColName(14) = "company"

        StrColCap(0) = "QcPass No" : StrColCap(1) = "QcNO"
        StrColCap(2) = "QcDt" : StrColCap(3) = "Vendor"
        StrColCap(4) = "VendorID" : StrColCap(5) = "Remarks"
        StrColCap(6) = "RecNo" : StrColCap(7) = "RecNo"
        StrColCap(8) = "RecDt" : StrColCap(9) = "DcDt"
        StrColCap(10) = "PurNo" : StrColCap(11) = "PONO"
        StrColCap(12) = "PoType" : StrColCap(13) = "ToUnit" : StrColCap(14) = "Company"

        StrColWidth(0) = 100 : StrColWidth(1) = 0
        StrColWidth(2) = 0
        ' When the caller already filters on the vendor, the vendor column width drops from 100 to
        ' 0. For example, StrCond " And G.AccID=12" lowercases to text containing "accid", so
        ' InStr returns a position above 0. The "tounit" test below does the same for the ToUnit
        ' column.
        If InStr(LCase(StrCond), "accid") > 0 Then
            StrColWidth(3) = 0
        Else
            StrColWidth(3) = 100
        End If
        StrColWidth(4) = 0 : StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 0 : StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0 : StrColWidth(11) = 0
        StrColWidth(12) = 0
        If InStr(LCase(StrCond), "tounit") > 0 Then
            StrColWidth(13) = 0
        Else
            StrColWidth(13) = 100
        End If

        ' Type 1 joins purchase detail to tblFabSpec on SpNo. Type 2 links receipts to orders
        ' instead of purchases. Every other Type value, including 0, takes the last branch, which
        ' omits tblFabSpec.
        If Type = 1 Then
            ' StrCond sits before "And RecType='R'" here, so it must be a bare condition with no
            ' Order by. Type 1 and the last branch both restrict to RecType 'R'; Type 2 does not.
            HelpQry = " Select Distinct QcSNo,QcNo,convert(char(10),QcDt,103) as QcDt, G.AccName as Vendor,G.AccID as VendorID,Q.Remarks," & _
                    "R.RecSno,  R.RecNo,convert(char(10),R.RecDt,103) as RecDt,  convert(char(10),R.DcDt,103) as DcDt,P.PurNo,P.PoNo,PoType,P.CompanyID as toUnit,C.Company " & _
                    "     from tblFabqchdr Q,tblFabRecHdr R,tblFabPurhdr P,tblFabPurDtl PD,tblFabSpec S, " & _
                    " tblGenMSt G,tblCompanyMst C  Where Q.RecNo = R.RecNo And  R.PoNo = P.PONO And P.VendorId = G.AccID And C.CompanyID = P.CompanyID " & _
                    " And s.SpNo=Pd.SpNo and P.PoNo=PD.PoNo " & StrCond & _
                    "  And RecType='R' Order by QcNo Desc "
        ElseIf Type = 2 Then
            ' R.PoNo is matched to S.orderID, and no vendor or purchase table is joined. Vendor,
            ' VendorID, PurNo and PoNo are therefore fixed blank or zero values, and PoType is the
            ' constant 'J'.
            HelpQry = " Select Distinct QcsNo,QcNo,convert(char(10),QcDt,103) as QcDt, " & _
                    " '' as Vendor,0 as VendorID,Q.Remarks,r.RecsNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt, convert(char(10),R.DcDt,103) as DcDt,'' as PurNo," & _
                    "0 as PoNo,'J' as PoType,C.CompanyId as toUnit,  C.Company from tblFabqchdr Q,tblFabRecHdr R,tblFabSPec S,tblORderDtl O, " & _
                    " tblCompanyMst C  Where Q.RecNo = R.RecNo  " & _
                    " And s.OrderID=O.OrderId and R.PoNo = S.orderID And C.CompanyID = O.CompanyID " & StrCond & _
                    "  Order by QcNo Desc "
        Else
            HelpQry = " Select Distinct QcSNo,QcNo,convert(char(10),QcDt,103) as QcDt, G.AccName as Vendor,G.AccID as VendorID,Q.Remarks, " & _
                    " R.RecSNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,  convert(char(10),R.DcDt,103) as DcDt,P.PurNo,P.PoNo,PoType,P.CompanyId as toUnit,C.Company  " & _
                    " from tblFabqchdr Q,tblFabRecHdr R,tblFabPurhdr P,tblFabPurDtl PD,  tblGenMSt G,tblCompanyMst C  Where Q.RecNo = R.RecNo And  " & _
                    " R.PoNo = P.PONO And P.VendorId = G.AccID And C.CompanyID = P.CompanyID  and P.PoNo=PD.PoNo " & _
                    StrCond & " And RecType='R' Order by QcNo Desc "
        End If
        Dim RetVals As New FabQcType
        Dim ObjFrmHelp As New frmHelp
        If ObjFrmHelp.PopulateControls(0, "Fabric QC Help", 1, Trim(DefText), True) = True Then
            ObjFrmHelp.ShowDialog()
        End If
        ObjFrmHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                RetVals.Ret = True
                ' QcSno is stored as trimmed text here, whereas MultiFabQcHelp passes the same
                ' column through Val.
                RetVals.QcSno = Trim(HelpDT.Rows(0).Item("QcSNo"))
                RetVals.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                RetVals.QcDt = Trim(HelpDT.Rows(0).Item("QcDt"))
                ' DcDt, like Remarks below, is concatenated with "" so a null date becomes an
                ' empty string instead of throwing.
                RetVals.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                RetVals.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Vendor is read by position. In all three queries column 3 is G.AccName aliased
                ' as Vendor, after QcSNo, QcNo and QcDt, so reordering the SELECT list changes
                ' what lands here.
                RetVals.Vendor = Trim(HelpDT.Rows(0).Item(3))
                RetVals.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                RetVals.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                RetVals.Purno = Trim(HelpDT.Rows(0).Item("PurNo"))
                RetVals.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                RetVals.RecSNo = Trim(HelpDT.Rows(0).Item("RecSno"))
                RetVals.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))
                RetVals.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                RetVals.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                RetVals.Company = Trim(HelpDT.Rows(0).Item("Company"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' The result is rebuilt empty, so no partly copied fields escape and Ret is back at
            ' its default.
            RetVals = New FabQcType
        End Try
        Return RetVals
    End Function
    ''' <summary>
    ''' Joins QC headers to receipt detail and purchase detail, so one QC can match several rows;
    ''' Distinct removes rows that are identical in every selected column. PurNo is never selected,
    ''' so the returned FabQcType leaves PurNo at its default.
    ''' </summary>
    Function MultiFabQcHelp(ByVal DefText As String, ByVal StrCond As String) As FabQcType
        ReDim StrColName(15), StrColCap(15), StrColWidth(15) 'Sn
        StrColName(0) = "QcsNo" : StrColName(1) = "Finyear" : StrColName(2) = "QcNO" : StrColName(3) = "QcDt" : StrColName(4) = "G.AccName" : StrColName(5) = "VendorId" : StrColName(6) = "Remarks" : StrColName(7) = "RecsNo" : StrColName(8) = "RecNO" : StrColName(9) = "RecDt" : StrColName(10) = "DcDt" : StrColName(11) = "PONO" : StrColName(12) = "PoType" : StrColName(13) = "ToUnit" : StrColName(14) = "Company"
        StrColCap(0) = "Qc No" : StrColCap(1) = "Finyear" : StrColCap(2) = "QcNO" : StrColCap(3) = "QcDt" : StrColCap(4) = "Vendor" : StrColCap(5) = "VendorID" : StrColCap(6) = "Remarks" : StrColCap(7) = "RecNo" : StrColCap(8) = "RecNo" : StrColCap(9) = "RecDt" : StrColCap(10) = "DcDt" : StrColCap(11) = "PONO" : StrColCap(12) = "PoType" : StrColCap(13) = "ToUnit" : StrColCap(14) = "company"
        ' Widths are assigned only for indices 0 to 12; indices 13 to 15 keep whatever default
        ' ReDim gave them.
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 150 : StrColWidth(4) = 100 : StrColWidth(5) = 0 : StrColWidth(6) = 0 : StrColWidth(7) = 50 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 150
        ' Dates come from the receipt header H rather than the detail R. PoNo is selected as an
        ' empty string, so the PONO read below becomes Val("") = 0.
        HelpQry = " Select Distinct QcsNo,Q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt,G.AccName as Vendor,G.AccID as VendorID, " & _
            " Q.Remarks,h.RecsNo,R.RecNo,convert(char(10),H.RecDt,103) as RecDt,  convert(char(10),H.DcDt,103) as DcDt,'' as PoNo,PH.PoType,PH.CompanyID as ToUnit,C.company " & _
            " from tblFabqchdr Q,tblFabRecDtl R,tblFabPurDtl P,tblGenMSt G,tblFabRechdr H,tblFabPurhdr PH,tblCompanyMst C " & _
            " Where Q.RecNo = R.RecNo And R.PoNo = P.PONO And H.RecNo = r.RecNo And Ph.PoNo = R.PoNo  and PH.PoNo=P.PoNo " & _
            " and Ph.VendorID=g.AccID And C.CompanyID=PH.companyID " & StrCond & " Order by QcNo Desc"
        Dim RetVals As New FabQcType
        Dim ObjFrmHelp As New frmHelp
        If ObjFrmHelp.PopulateControls(0, "Fabric QC Help", 1, Trim(DefText), True) = True Then
            ObjFrmHelp.ShowDialog()
        End If
        ObjFrmHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                RetVals.Ret = True
                RetVals.QcSno = Val(HelpDT.Rows(0).Item("QcSNo"))
                RetVals.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                RetVals.QcDt = Trim(HelpDT.Rows(0).Item("QcDt"))
                RetVals.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                RetVals.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                ' Vendor is read by position 4 because Finyear precedes QcDt, shifting Vendor one
                ' place later than in FabQcHelp.
                RetVals.Vendor = Trim(HelpDT.Rows(0).Item(4))
                RetVals.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                RetVals.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                ' PONO is always 0 here, since Val of the empty PoNo column yields 0.
                RetVals.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                RetVals.RecSNo = Val(HelpDT.Rows(0).Item("RecSNo"))
                RetVals.RecNo = Val(HelpDT.Rows(0).Item("RecNo"))
                RetVals.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                RetVals.ToUnit = Val(HelpDT.Rows(0).Item("ToUnit"))
                RetVals.Company = Trim(HelpDT.Rows(0).Item("company"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            RetVals = New FabQcType
        End Try
        Return RetVals
    End Function
    ''' <summary>
    ''' MultiTrimQcHelp
    ''' </summary>
    Function MultiTrimQcHelp(ByVal DefText As String, ByVal StrCond As String) As TrimQcType
        ' Looks up trim QC records through receipt detail and trim purchase headers. PoNo, PoType
        ' and PurNo come back as the constants 0, 'R' and ''.
        ReDim StrColName(15), StrColCap(15), StrColWidth(15) 'Sn
        StrColName(0) = "QcSNo" : StrColName(1) = "Finyear" : StrColName(2) = "QcNO" : StrColName(3) = "QcDt" : StrColName(4) = "G.AccName" : StrColName(5) = "VendorId" : StrColName(6) = "Remarks" : StrColName(7) = "Recsno" : StrColName(8) = "R.RecNO" : StrColName(9) = "RecDt" : StrColName(10) = "DcDt" : StrColName(11) = "PONO" : StrColName(12) = "PoType" : StrColName(13) = "PurNo" : StrColName(14) = "Tounit" : StrColName(15) = "company"
        StrColCap(0) = "QcNo" : StrColCap(1) = "Finyear" : StrColCap(2) = "QcNO" : StrColCap(3) = "QcDt" : StrColCap(4) = "Vendor" : StrColCap(5) = "VendorID" : StrColCap(6) = "Remarks" : StrColCap(7) = "RecNo" : StrColCap(8) = "recNo" : StrColCap(9) = "RecDt" : StrColCap(10) = "DcDt" : StrColCap(11) = "PONO" : StrColCap(12) = "PoType" : StrColCap(13) = "PurNo" : StrColCap(14) = "ToUnit" : StrColCap(15) = "Company"
        StrColWidth(0) = 100 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 50 : StrColWidth(4) = 50 : StrColWidth(5) = 150 : StrColWidth(6) = 0 : StrColWidth(7) = 200 : StrColWidth(8) = 50 : StrColWidth(9) = 50 : StrColWidth(10) = 50 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 150

        ' The company is joined on P.TOUnit, so Company names the receiving unit that ToUnit
        ' holds, not the purchase's company.
        HelpQry = " Select Distinct QcsNo,Q.Finyear,QcNo,convert(char(10),QcDt,103) as QcDt,G.AccName as Vendor,G.AccID as VendorID,Q.Remarks,r.recsNo,R.RecNo," & _
                  " convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt,0 as PoNo,'R' as PoType,'' as PurNo,P.ToUnit,C.Company from tblTrimqchdr Q," & _
                  "tblTrimRecHdr R,tblTrimPurhdr P,tblGenMSt G,tblTrimRecDtl D,tblCompanyMst C " & _
                  " Where Q.RecNo = R.RecNo And D.PoNo = P.PONO And P.VendorId = G.AccID And R.RecNo=D.RecNo and C.CompanyID=P.TOUnit " & StrCond & " Order by QcNo Desc"
        Dim RetVals As New TrimQcType
        Dim ObjFrmHelp As New frmHelp
        If ObjFrmHelp.PopulateControls(0, "Fabric QC Help", 1, Trim(DefText), True) = True Then
            ObjFrmHelp.ShowDialog()
        End If
        ObjFrmHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                RetVals.Ret = True
                ' Reading "QcsNo" and "recsNo" works despite the differing case of the selected
                ' columns, through the DataRow's case-insensitive name lookup.
                RetVals.QcSNo = Val(HelpDT.Rows(0).Item("QcsNo"))
                RetVals.RecsNo = Val(HelpDT.Rows(0).Item("recsNo"))
                RetVals.QcNo = Val(HelpDT.Rows(0).Item("QcNO"))
                RetVals.QcDt = Trim(HelpDT.Rows(0).Item("QcDt"))
                RetVals.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                RetVals.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                RetVals.Vendor = Trim(HelpDT.Rows(0).Item(4))
                RetVals.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                RetVals.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                RetVals.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                ' Position 8 is R.RecNo (after QcsNo, Finyear, QcNo, QcDt, Vendor, VendorID,
                ' Remarks and recsNo), matching the qualified StrColName(8) "R.RecNO".
                RetVals.RecNo = Val(HelpDT.Rows(0).Item(8))
                RetVals.PoType = Trim(HelpDT.Rows(0).Item("PoType"))
                RetVals.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                RetVals.Tounit = Val(HelpDT.Rows(0).Item("ToUnit"))
                RetVals.Company = Trim(HelpDT.Rows(0).Item("Company"))
            End If
        Catch ex As Exception
            ' Unlike the other functions, this Catch only clears Ret, so fields copied before the
            ' failing one stay filled in the returned value.
            RetVals.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return RetVals
    End Function

End Class
End Namespace
