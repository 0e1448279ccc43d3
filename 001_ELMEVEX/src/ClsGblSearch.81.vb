' Builds the lookup dialogs for three record kinds (bills, job-work purchase orders and DC-out
' documents) and turns the first row left in the shared HelpDT table into a typed result. Each
' function follows the same order. It refills the shared StrColName, StrColCap and StrColWidth
' arrays and the HelpQry string, and picks one of two SQL table sets by Type. It then creates a
' frmHelp, shows it modally only when PopulateControls returns True, disposes it, and reads row 0
' of HelpDT. Because the arrays, HelpQry and HelpDT are not locals, each call overwrites what the
' previous call left there.
Namespace ELMEVEX
Partial Public Class clsGblSearch

#Region "Bill Help"

    ''' <summary>
    ''' DefText is trimmed and handed to PopulateControls. Type 0 queries the tblFab table set and
    ''' Type 1 the tblTrim set. StrCond is pasted just before ORDER BY, so it must be empty or start
    ''' with a connector such as " And ".
    ''' </summary>
    Function BillHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As BillType
        Dim frm As frmHelp

        ' New Object(20) gives 21 slots, indices 0 to 20. Slot i of the name, caption and width
        ' arrays describes the same column, and names 0 to 18 follow the SELECT aliases in order.
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}

        StrColName(0) = "BillSNo"
        StrColName(1) = "FinYear"
        StrColName(2) = "BillNo"
        StrColName(3) = "BillDt"
        StrColName(4) = "PINO"
        StrColName(5) = "PIDT"
        StrColName(6) = "Vendor"
        StrColName(7) = "VendorID"
        StrColName(8) = "PIAMt"
        StrColName(9) = "PaymentTerms"
        StrColName(10) = "Billamt"
        StrColName(11) = "AmtDiff"
        StrColName(12) = "EnteredBy"
        StrColName(13) = "UserID"
        StrColName(14) = "PassedBy"
        StrColName(15) = "CheckedBy"
        StrColName(16) = "Remarks"
        StrColName(17) = "Company"
        StrColName(18) = "CompanyID"

        StrColCap(0) = "BillNo"
        StrColCap(1) = "FinYear"
        StrColCap(2) = "BillNo"
        StrColCap(3) = "BillDt"
        StrColCap(4) = "PINO"
        StrColCap(5) = "PIDt"
        StrColCap(6) = "Vendor"
        StrColCap(7) = "VendorID"
        StrColCap(8) = "PIAmt"
        StrColCap(9) = "PaymentTerms"
        StrColCap(10) = "BillAmt"
        StrColCap(11) = "AmtDiff"
        StrColCap(12) = "EnteredBy"
        StrColCap(13) = "UserID"
        StrColCap(14) = "PassedBy"
        StrColCap(15) = "CheckedBy"
        StrColCap(16) = "Remarks"
        StrColCap(17) = "Company"
        StrColCap(18) = "CompanyID"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 50
        StrColWidth(15) = 50
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        ' Both branches return the same 19 aliases in the same order, so the reading code below
        ' serves either Type. Any other Type value leaves HelpQry holding whatever text an earlier
        ' call stored.
        If Type = 0 Then
            ' Joining the detail, receipt and purchase tables yields one row per matching detail
            ' line. DISTINCT folds these back to one row per bill header. Only bills whose
            ' receipts trace to a purchase header appear. Style 103 turns BillDt and PIDt into
            ' day/month/year text.
            HelpQry = " Select Distinct H.BillSNo,H.FinYear,H.BillNo,convert(varchar(10),BillDt,103) as BillDt, " & _
                   " PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor, " & _
                   " G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff, " & _
                   " U.UserName as EnteredBy,U.UserID, " & _
                   " PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID " & _
                   " from  tblFabBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C , tblFabBillPassDtl BD,TblFabRecDtl R,tblFabPurhdr P " & _
                   " Where G.AccID = H.VendorID And C.CompanyID=H.CompanyID " & _
                   " And BD.BillNo=H.BillNo And BD.REcNo=r.RecNo And R.PoNo=P.PoNO " & _
                   " And U.UserID=H.EnterdBy " & StrCond & " order by H.BillNo Desc"

        ElseIf Type = 1 Then
            HelpQry = " Select Distinct H.BillsNo,H.Finyear,H.BillNo,convert(varchar(10),BillDt,103) as BillDt, " & _
                    " PINO,  convert(Varchar(10),PiDt,103) as PIDt," & _
                    "G.AccName as Vendor, " & _
                   " G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,  " & _
                   " U.UserName as EnteredBy,U.UserID, " & _
                   " PassedBy, CheckedBy, H.Remarks, c.Company, " & _
                   " c.companyID " & _
                   " from  tblTrimBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C , " & _
                   " tblTrimBillPassDtl BD,tblTrimREcDtl R,tblTrimPurhdr P " & _
                   " Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID " & _
                   " And BD.BillNo=H.BillNo And BD.REcNo=r.RecNo And R.PoNo=P.PoNO " & _
                   " And U.UserID=H.EnterdBy " & StrCond & "" & _
                   "  Order by H.BillNo Desc "
        End If
        frm = New frmHelp
        ' If PopulateControls returns anything but True, the dialog is never shown, yet HelpDT is
        ' still read below with whatever it currently holds.
        If frm.PopulateControls(0, "Bill Help", 1, Trim(DefText), True) = True Then
            frm.ShowDialog()
        End If
        ' The form is disposed before the result is read. This works because HelpDT is referenced
        ' unqualified from this class, not through frm.
        frm.Dispose()
        Dim Bill As BillType
        Try
            ' Only row 0 is used. With zero rows no member of Bill is assigned, and Bill is
            ' returned as declared.
            If HelpDT.Rows.Count <> 0 Then
                Bill.ret = True
                ' Val keeps only a leading number. "123" gives 123, "12A" gives 12, and text
                ' starting with a letter gives 0.
                Bill.billsno = Val(HelpDT.Rows(0).Item("BillSNo"))
                Bill.BillNo = Val(HelpDT.Rows(0).Item("BillNo"))
                Bill.BillDt = Trim(HelpDT.Rows(0).Item("BillDt"))
                Bill.PINO = Val(HelpDT.Rows(0).Item("PINO"))
                Bill.PIDt = Trim(HelpDT.Rows(0).Item("PIDt"))
                Bill.vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                Bill.VendorId = Val(HelpDT.Rows(0).Item("VendorID"))
                Bill.PIamt = Val(HelpDT.Rows(0).Item("PIAmt"))
                ' Appending "" turns a DBNull into an empty string before Trim. Reads without it,
                ' such as Vendor or Company, raise an exception on a null value.
                Bill.PaymentTerms = Trim(HelpDT.Rows(0).Item("PaymentTerms") & "")
                Bill.BillAmt = Val(HelpDT.Rows(0).Item("Billamt"))
                Bill.amtdiff = Val(HelpDT.Rows(0).Item("AmtDiff"))
                Bill.EnteredBy = Trim(HelpDT.Rows(0).Item("EnteredBy"))
                Bill.userId = Val(HelpDT.Rows(0).Item("UserID"))
                Bill.PassedBy = Trim(HelpDT.Rows(0).Item("PassedBy") & "")
                Bill.checkedBy = Trim(HelpDT.Rows(0).Item("CheckedBY") & "")
                Bill.remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                Bill.Company = Trim(HelpDT.Rows(0).Item("Company"))
                Bill.companyID = Val(HelpDT.Rows(0).Item("companyID"))
                Bill.remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Bill.ret = False
        End Try

        Return Bill
    End Function
#End Region

#Region "ProcPo Help"

    ''' <summary>
    ''' Type 0 reads the tblPurProc tables and also joins tblOrderDtl on OrderID, so only orders
    ''' whose detail rows carry a matching order line appear. Type 1 reads the tblProdPurProc tables
    ''' without that join. StrCond must be empty or start with " And ".
    ''' </summary>
    Function ProcPoHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As ProcPoType
        Dim frm As frmHelp

        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}

        StrColName(0) = "PurNo"
        StrColName(1) = "PoNo"
        StrColName(2) = "PODt"
        StrColName(3) = "DelDt"
        ' Slots 4, 8 and 12 hold table-qualified expressions (g.Accname, M.ProdName, P.Amount)
        ' rather than the output aliases. The matching result fields are read by position below.
        StrColName(4) = "g.Accname"
        StrColName(5) = "VendorID"
        StrColName(6) = "Company"
        StrColName(7) = "CompanyID"
        StrColName(8) = "M.ProdName"
        StrColName(9) = "ProcessID"
        StrColName(10) = "RefNo"
        StrColName(11) = "Deliverto"
        StrColName(12) = "P.Amount"
        StrColName(13) = "ProcessDesc"
        StrColName(14) = "Remarks"
        StrColName(15) = "Approved"


        StrColCap(0) = "PONo"
        StrColCap(1) = "PoNo"
        StrColCap(2) = "PoDt"
        StrColCap(3) = "DelDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "Company"
        StrColCap(7) = "CompanyID"
        StrColCap(8) = "Process"
        StrColCap(9) = "ProcessID"
        StrColCap(10) = "RefNo"
        StrColCap(11) = "DeliverTo"
        StrColCap(12) = "Amount"
        StrColCap(13) = "ProcessDesc"
        StrColCap(14) = "Remarks"
        StrColCap(15) = "Approved"

        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 100
        StrColWidth(13) = 50
        StrColWidth(14) = 0
        StrColWidth(15) = 0


        ' Both queries list the same 16 columns in the same order. That order matters because
        ' three values are read by index.
        If Type = 0 Then
            ' DISTINCT folds the several detail rows of one order into a single row. Results come
            ' newest first by PoNo.
            HelpQry = " Select Distinct P.PurNo,P.PoNo,convert(varchar(10),P.PoDt,103) as PoDT, " & _
                    " Convert(varchar(10),P.DelDt,103) as DelDt, " & _
                    " G.AccName as Vendor,G.AccId as VendorId, " & _
                    " C.Company,C.companyId,M.ProdName as Process,P.ProcessID, " & _
                    " RefNo,P.Deliverto,P.Amount,P.ProcessDesc,P.Remarks,P.Approved " & _
                    " from  tblPurProchdr P,tblPurProcDtl D,tblOrderDtl O,tblGenMst G, " & _
                    " tblProdProcessMst M,tblCompanyMst C Where P.PoNo=d.PoNo and O.OrderID=D.OrderID " & _
                    " And G.AccID=p.VendorID And M.ProdProcessID=P.ProcessID And" & _
                    " C.CompanyID=P.CompanyID " & StrCond & " Order by P.PoNo desc"
        ElseIf Type = 1 Then
            HelpQry = " Select Distinct P.PurNo,P.PoNo,convert(varchar(10),P.PoDt,103) as PoDT, " & _
                   " Convert(varchar(10),P.DelDt,103) as DelDt, " & _
                   " G.AccName as Vendor,G.AccId as VendorId, " & _
                   " C.Company,C.companyId,M.ProdName as Process,P.ProcessID, " & _
                   " RefNo,P.Deliverto,P.Amount,P.ProcessDesc,P.Remarks,P.Approved " & _
                   " from  tblProdPurProchdr P,tblProdPurProcDtl D,tblGenMst G, " & _
                   " tblProdProcessMst M,tblCompanyMst C" & _
                   " Where P.PoNo=d.PoNo  " & _
                   " And G.AccID=p.VendorID And M.ProdProcessID=P.ProcessID And" & _
                   " C.CompanyID=P.CompanyID " & StrCond & " Order by P.PoNo desc"
        End If
        frm = New frmHelp
        If frm.PopulateControls(0, "Job Work Help", 1, Trim(DefText), True) = True Then
            frm.ShowDialog()
        End If
        frm.Dispose()
        Dim Pp As ProcPoType
        Try
            If HelpDT.Rows.Count <> 0 Then
                Pp.Ret = True
                Pp.PurNo = Val(HelpDT.Rows(0).Item("Purno"))
                Pp.PoNo = Val(HelpDT.Rows(0).Item("PONo"))
                Pp.PoDt = Trim(HelpDT.Rows(0).Item("PODt"))
                Pp.DelDt = Trim(HelpDT.Rows(0).Item("DelDt"))
                ' Positional reads depend on the SELECT order: PurNo 0, PoNo 1, PoDT 2, DelDt 3,
                ' Vendor 4, VendorId 5, Company 6, companyId 7, Process 8, ProcessID 9, RefNo 10,
                ' Deliverto 11, Amount 12. Moving a column shifts Vendor, Process or Amount onto
                ' the wrong value.
                Pp.vendor = Trim(HelpDT.Rows(0).Item(4))
                Pp.vendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                Pp.Company = Trim(HelpDT.Rows(0).Item("company"))
                Pp.CompanyId = Val(HelpDT.Rows(0).Item("companyId"))
                Pp.Process = Trim(HelpDT.Rows(0).Item(8))
                Pp.ProcessId = Val(HelpDT.Rows(0).Item("ProcessID"))
                ' A null RefNo becomes "" and then Val returns 0, so a missing reference number
                ' yields zero instead of an exception.
                Pp.RefNo = Val(HelpDT.Rows(0).Item("RefNo") & "")
                Pp.Deliverto = Trim(HelpDT.Rows(0).Item("DeliverTo") & "")
                ' Amount goes through Trim, so the numeric column is stored as text. Approved has
                ' no appended "", so a null there raises an exception and the Catch clears Ret.
                Pp.Amount = Trim(HelpDT.Rows(0).Item(12))
                Pp.ProcessDesc = Trim(HelpDT.Rows(0).Item("ProcessDesc") & "")
                Pp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                Pp.Approved = Trim(HelpDT.Rows(0).Item("Approved"))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Pp.Ret = False
        End Try

        Return Pp
    End Function
#End Region

#Region "Dc Out Help"

    ''' <summary>
    ''' StrCond sits in the middle of the WHERE clause, after the company join and before " and
    ''' G.AccID". It must be empty or a complete fragment starting with " And ", leaving nothing
    ''' open for the following " and ". The company filter uses the order header P, while vendor and
    ''' process come from the DC header H.
    ''' </summary>
    Function DcOutHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As DCOUTTYPE
        Dim frm As frmHelp
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}

        StrColName(0) = "DcOutNo"
        StrColName(1) = "sDcOutNo"
        StrColName(2) = "DcOutDt"
        StrColName(3) = "Process"
        StrColName(4) = "ProcessID"
        StrColName(5) = "Vendor"
        StrColName(6) = "VendorID"
        StrColName(7) = "Company"
        StrColName(8) = "CompanyID"
        StrColName(9) = "Remarks"
        StrColName(10) = "UnitName"
        ' TypeID and Type together pick the KPurchaseUnit row: U.TypeID must equal H.CurrUnit and
        ' U.Type must equal H.CType.
        StrColName(11) = "TypeID"
        StrColName(12) = "Type"

        StrColCap(0) = "DcOutNo"
        StrColCap(1) = "DcOutNo"
        StrColCap(2) = "DcOutDt"
        StrColCap(3) = "Process"
        StrColCap(4) = "ProcessID"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "Company"
        StrColCap(8) = "CompanyID"
        StrColCap(9) = "Remarks"
        StrColCap(10) = "UnitName"
        ' TypeID is captioned UnitID. The result copies it into the UnitID member.
        StrColCap(11) = "UnitID"
        StrColCap(12) = "Type"


        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 0


        ' Both branches return the same 13 aliases in the same order. The reads below use names
        ' only, so column order matters less here.
        If Type = 0 Then
            HelpQry = " SElect Distinct H.DCOutNo,SDcOutNo,Convert(Varchar(10),H.DcOutDT,103) as DcOutDt, " & _
                    " M.ProdName as Process, " & _
                       " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " & _
                       " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeID,U.Type " & _
                       " from tblProcDcOutHdr H,tblPurProchdr P,tblProcDcOutDtl D, " & _
                       " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " & _
                       " Where P.PoNo = D.PoNo And H.DcOutNo = D.DcOutNo And C.CompanyID = P.CompanyID " & StrCond & _
                    " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And U.TypeID=H.CurrUnit and U.Type=H.CType " & _
                       " order by H.DcOutNo Desc"

        ElseIf Type = 1 Then
            ' Type 1 also joins tblProdPurProcDtl on PoNo. Only DCs whose order has at least one
            ' detail row appear, and DISTINCT removes the extra rows that join produces.
            HelpQry = " SElect Distinct H.DCOutNo,SDcOutNo,Convert(Varchar(10),H.DcOutDT,103) as DcOutDt, " & _
                    " M.ProdName as Process, " & _
                       " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " & _
                       " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeID,U.Type " & _
                       " from tblProdDcOutHdr H,tblProdPurProchdr P,tblProdDcOutDtl D,tblProdPurProcDtl PH, " & _
                       " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " & _
                       " Where P.PoNo = D.PoNo And H.DcOutNo = D.DcOutNo And C.CompanyID = P.CompanyID " & StrCond & _
                    " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And Ph.PoNo=P.PoNo And U.TypeID=H.CurrUnit and U.Type=H.CType" & _
                       " order by H.DcOutNo Desc"

        End If
        frm = New frmHelp
        ' This lookup passes 1 as the first argument to PopulateControls, while the bill and
        ' job-work lookups pass 0.
        If frm.PopulateControls(1, "DCOUT Help", 1, Trim(DefText), True) = True Then
            frm.ShowDialog()
        End If
        frm.Dispose()
        Dim DCOUT As DCOUTTYPE
        Try
            If HelpDT.Rows.Count <> 0 Then
                DCOUT.Ret = True
                DCOUT.DcOutNo = Val(HelpDT.Rows(0).Item("DcOutNo"))
                ' SDcOutNo is converted with Val, so only a leading number survives. "12A" gives
                ' 12, and a value starting with a letter gives 0.
                DCOUT.SDcOutNo = Val(HelpDT.Rows(0).Item("SDcOutNo"))
                DCOUT.DcOutDt = Trim(HelpDT.Rows(0).Item("DcOutDt"))
                DCOUT.Process = Trim(HelpDT.Rows(0).Item("Process"))
                DCOUT.ProcessID = Val(HelpDT.Rows(0).Item("ProcessID"))
                DCOUT.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                DCOUT.VendorID = Val(HelpDT.Rows(0).Item("VendorID"))
                DCOUT.Company = Trim(HelpDT.Rows(0).Item("Company"))
                DCOUT.CompanyID = Val(HelpDT.Rows(0).Item("CompanyID"))
                ' Remarks is the only text column here guarded against DBNull. A null UnitName,
                ' Type or Company raises an exception, and the Catch then sets Ret to False.
                DCOUT.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                DCOUT.UnitName = Trim(HelpDT.Rows(0).Item("UnitName"))
                DCOUT.UnitID = Val(HelpDT.Rows(0).Item("TypeID"))
                DCOUT.Type = Trim(HelpDT.Rows(0).Item("Type"))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            DCOUT.Ret = False
        End Try

        Return DCOUT
    End Function
#End Region
End Class
End Namespace
