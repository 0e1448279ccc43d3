' Provides lookup dialogs for inward delivery challans, machines, machine types, and outgoing and
' incoming machine challans, each returning the chosen row as a structure. Every function follows
' the same sequence. It redimensions the shared StrColName, StrColCap and StrColWidth arrays and
' fills them by matching index, then stores SQL in the shared HelpQry. Next it builds a frmHelp,
' calls PopulateControls and then ShowDialog, disposes the form, and copies row 0 of the shared
' HelpDT into its return value. Because the arrays, HelpQry and HelpDT are shared, all setup must
' finish before the form is built, and the result must be read before another lookup starts.
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Type chooses the tables: 0 uses the tblProc tables, 2 uses the tblProd tables and keeps only
    ''' detail lines whose BillPassFlag is 'N', and any other value uses the tblProd tables without
    ''' that filter. StrCond is pasted between two join conditions, so it must be empty or a
    ''' complete condition starting with And, such as " And H.VendorID=12".
    ''' </summary>
    Public Function DcInHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As DCInTYPE
        Dim frmH As frmHelp
        ' Each array gets slots 0 to 20, but only 0 to 12 are filled and the rest stay Nothing.
        ' The same index in all three arrays describes one grid column.
        ReDim StrColName(20) : ReDim StrColCap(20) : ReDim StrColWidth(20)
        StrColName(0) = "DcInNo"
        StrColName(1) = "sDcInNo"
        StrColName(2) = "DcInDt"
        StrColName(3) = "Process"
        StrColName(4) = "ProcessID"
        StrColName(5) = "Vendor"
        StrColName(6) = "VendorID"
        StrColName(7) = "Company"
        StrColName(8) = "CompanyID"
        StrColName(9) = "Remarks"
        StrColName(10) = "UnitName"
        ' Slot 11 binds the query column TypeID but labels it UnitID, and the result copies it
        ' into UnitID.
        StrColName(11) = "TypeID" 'DAILY
        StrColName(12) = "Type"

        StrColCap(0) = "DcInNo"
        StrColCap(1) = "DcInNo"
        StrColCap(2) = "DcInDt"
        StrColCap(3) = "Process"
        StrColCap(4) = "ProcessID"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID"
        StrColCap(7) = "Company"
        StrColCap(8) = "CompanyID"
        StrColCap(9) = "Remarks"
        StrColCap(10) = "UnitName"
        StrColCap(11) = "UnitID" 'DAILY
        StrColCap(12) = "Type"

        ' The ID columns get width 0 but are still selected, because their values are copied into
        ' the result below.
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

        If Type = 0 Then
            ' Style 103 in Convert turns the date into dd/mm/yyyy text, so DcInDt comes back as a
            ' string. Distinct collapses the repeats caused by joining each header to its detail
            ' lines in D, since every selected column is header-level.
            HelpQry = " SElect Distinct H.DCInNo,SDcInNo,Convert(Varchar(10),H.DcInDT,103) as DcInDt, " _
                & " M.ProdName as Process, " _
                & " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " _
                & " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeID,U.Type " _
                & " from tblProcDcInHdr H,tblPurProchdr P,tblProcDcInDtl D, " _
                & " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " _
                & " Where P.PoNo = D.PoNo And H.DcInNo = D.DcInNo And C.CompanyID = P.CompanyID " & StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID and U.TypeID=H.CurrUnit and U.Type=H.cType " _
                & "order by H.DcInNo Desc"
        ElseIf Type = 2 Then
            ' A challan is listed when at least one of its detail lines still has BillPassFlag
            ' 'N'. The extra PH join adds more repeated rows, which Distinct also removes.
            HelpQry = " SElect Distinct H.DCInNo,SDcInNo,Convert(Varchar(10),H.DcInDT,103) as DcInDt, " _
                & " M.ProdName as Process, " _
                & " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " _
                & " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeId,U.Type " _
                & " from tblProdDcInHdr H,tblProdPurProchdr P,tblProdDcInDtl D,tblProdPurProcDtl PH, " _
                & " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " _
                & " Where P.PoNo = D.PoNo And H.DcInNo = D.DcInNo And C.CompanyID = P.CompanyID " & StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And PH.PoNo=P.PoNo And U.TypeID=H.Currunit and D.BillPassFlag='N' and U.Type=H.cType  " _
                & " order by H.DcInNo Desc"
        Else
            HelpQry = " SElect Distinct H.DCInNo,SDcInNo,Convert(Varchar(10),H.DcInDT,103) as DcInDt, " _
                & " M.ProdName as Process, " _
                & " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " _
                & " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeId,U.Type " _
                & " from tblProdDcInHdr H,tblProdPurProchdr P,tblProdDcInDtl D,tblProdPurProcDtl PH, " _
                & " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " _
                & " Where P.PoNo = D.PoNo And H.DcInNo = D.DcInNo And C.CompanyID = P.CompanyID " & StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And PH.PoNo=P.PoNo And U.TypeID=H.Currunit and U.Type=H.cType  " _
                & " order by H.DcInNo Desc"
        End If
        frmH = New frmHelp
        ' The dialog opens only when PopulateControls returns True. HelpDT is read below either
        ' way.
        If frmH.PopulateControls(1, "DCIn Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            ' With no row, the function returns the structure with default fields and Ret is never
            ' set.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set after the fields. If a read throws, for example Trim on a
                ' DBNull Remarks, the message is shown and the caller gets Ret False.
                DcInHelp.DcInNo = Val(HelpDT.Rows(0)("DcInNo"))
                ' Val keeps only the leading numeric part of the text, so "45B" gives 45 and "B45"
                ' gives 0.
                DcInHelp.SDcInNo = Val(HelpDT.Rows(0)("SDcInNo"))
                DcInHelp.DcInDt = Trim(HelpDT.Rows(0)("DcInDt"))
                DcInHelp.Process = Trim(HelpDT.Rows(0)("Process"))
                DcInHelp.ProcessID = Val(HelpDT.Rows(0)("ProcessID"))
                DcInHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                DcInHelp.VendorID = Val(HelpDT.Rows(0)("VendorID"))
                DcInHelp.Company = Trim(HelpDT.Rows(0)("Company"))
                DcInHelp.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                ' Appending "" turns a DBNull into empty text so Trim cannot throw here. Fields
                ' read without it throw on DBNull and land in the Catch.
                DcInHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                DcInHelp.UnitName = Trim(HelpDT.Rows(0)("UnitName")) 'DAILY
                DcInHelp.UnitID = Val(HelpDT.Rows(0)("TypeID")) 'DAILY
                DcInHelp.Type = Trim(HelpDT.Rows(0)("Type"))
                DcInHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' With type 0 the form is populated with a first argument of 1, and any other type passes 0.
    ''' strcond is placed just before Order by, so it must be empty or begin with And.
    ''' </summary>
    Public Function DcMachHelp(ByVal DefText As String, ByVal type As Integer, ByVal strcond As String) As DcMachtype
        Dim frmH As frmHelp
        ReDim StrColName(10) : ReDim StrColCap(10) : ReDim StrColWidth(10)
        StrColName(0) = "SrNo"
        StrColName(1) = "Machine"
        StrColName(2) = "MachineID"
        StrColName(3) = "Brand"
        StrColName(4) = "MachineType"
        StrColName(5) = "MachTypeId"

        StrColCap(0) = "SrNo"
        StrColCap(1) = "Machine"
        StrColCap(2) = "MachineID"
        StrColCap(3) = "Brand"
        StrColCap(4) = "MachineType"
        StrColCap(5) = "TypeId"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        ' There is no Distinct, so a machine with several tblMachStoreDtl rows appears once per
        ' row. The list is sorted by S.MachineID.
        HelpQry = " Select SrNo,M.MachineName as Machine,M.MachineID,S.Brand,T.MachineType,T.MachTypeID " _
            & " from tblMachineMst M,tblMachTypeMst T,tblMachStoreDtl S " _
            & " Where M.MachTypeID = T.MachTypeID And S.MachineID=M.MachineID " & strcond & " Order by S.MachineID"

        If type = 0 Then
            frmH = New frmHelp
            If frmH.PopulateControls(1, "Machine Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        Else
            frmH = New frmHelp
            If frmH.PopulateControls(0, "Machine Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        End If
        frmH.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the fields are read, which is why the Catch below resets it to
                ' False when a later read throws.
                DcMachHelp.Ret = True
                DcMachHelp.SrNo = Trim(HelpDT.Rows(0)("SrNo"))
                DcMachHelp.Machine = Trim(HelpDT.Rows(0)("Machine"))
                DcMachHelp.MachineID = Val(HelpDT.Rows(0)("MachineID"))
                ' Brand is the only field here guarded against DBNull by appending "".
                DcMachHelp.Brand = Trim(HelpDT.Rows(0)("Brand") & "")
                DcMachHelp.Machinetype = Trim(HelpDT.Rows(0)("Machinetype"))
                DcMachHelp.TypeId = Val(HelpDT.Rows(0)("MachTypeId"))
            End If
        Catch ex As Exception
            DcMachHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' The query lists every machine type in tblmachtypeMst. Of the inputs, only DefText, after
    ''' Trim, reaches the form.
    ''' </summary>
    Public Function MachTypeHelp(ByVal DefText As String, ByVal strcond As String) As MachType
        Dim frmH As frmHelp
        ReDim StrColName(10) : ReDim StrColCap(10) : ReDim StrColWidth(10)
        StrColName(0) = "MachineType"
        StrColName(1) = "MachTypeID"

        StrColCap(0) = "MachineType"
        StrColCap(1) = "MachineTypeID"

        StrColWidth(0) = 100
        StrColWidth(1) = 0

        ' The second column is read back as MachTypeID. DataRow lookup by name ignores case when
        ' the name is unique, so it matches the query's MachtypeID.
        HelpQry = "Select Distinct MAchinetype,MachtypeID from tblmachtypeMst"
        frmH = New frmHelp
        If frmH.PopulateControls(0, "Machine Type Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                MachTypeHelp.Ret = True
                MachTypeHelp.Type = Trim(HelpDT.Rows(0)("MachineType"))
                MachTypeHelp.TypeId = Val(HelpDT.Rows(0)("MachTypeID"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' tblGenMst is joined twice, as F and T, so both the sending and the receiving unit resolve
    ''' their names from the same master. strcond goes just before ORder by and must be empty or
    ''' begin with And.
    ''' </summary>
    Public Function MDCOUTHELP(ByVal DefText As String, ByVal strcond As String) As MDCOUTTYPE
        Dim frmH As frmHelp
        ReDim StrColName(10) : ReDim StrColCap(10) : ReDim StrColWidth(10)
        StrColName(0) = "DcOutNo"
        StrColName(1) = "DcOutdt"
        StrColName(2) = "FromUnit"
        StrColName(3) = "FromID"
        StrColName(4) = "ToUnit"
        StrColName(5) = "ToID"
        StrColName(6) = "CarriedBy"
        StrColName(7) = "Remarks"
        StrColName(8) = "Transport"

        StrColCap(0) = "DcOutNo"
        StrColCap(1) = "Date"
        StrColCap(2) = "FromUnit"
        StrColCap(3) = "FromID"
        StrColCap(4) = "ToUnit"
        StrColCap(5) = "ToID"
        StrColCap(6) = "CarriedBy"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "Transport"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100

        ' The date column is aliased DcOutDT but read as dcOutDt below. The case-insensitive
        ' DataRow lookup still finds it.
        HelpQry = " Select DcOutNo,convert(Varchar(10),DcOutDt,103) as DcOutDT, " _
            & " F.AcCName as FromUnit,F.accID as FromId, " _
            & " T.AccName as ToUnit,T.AccID as ToID,H.Carriedby,H.Remarks, " _
            & " H.TransPort from tblMachDcouthdr H,tblGenMst F,tblGenMst T " _
            & " Where H.FromUnit = F.AccID And H.ToUnit = T.AccID " & strcond & " ORder by DcOutNo desc"

        frmH = New frmHelp
        If frmH.PopulateControls(0, "Machine Dc Out Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret becomes True before the reads, so the Catch must put it back to False.
                MDCOUTHELP.Ret = True
                MDCOUTHELP.DcOutNo = Val(HelpDT.Rows(0)("DcOutNo"))
                MDCOUTHELP.DcOutDt = Trim(HelpDT.Rows(0)("dcOutDt"))
                MDCOUTHELP.FromUnit = Trim(HelpDT.Rows(0)("FromUnit"))
                MDCOUTHELP.FromID = Val(HelpDT.Rows(0)("FromID"))
                MDCOUTHELP.ToUnit = Trim(HelpDT.Rows(0)("ToUnit"))
                MDCOUTHELP.ToId = Val(HelpDT.Rows(0)("ToID"))
                ' CarriedBy, Remarks and Transport tolerate DbNull through the appended "". The
                ' other fields do not.
                MDCOUTHELP.CarriedBy = Trim(HelpDT.Rows(0)("carriedBy") & "")
                MDCOUTHELP.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                MDCOUTHELP.Transport = Trim(HelpDT.Rows(0)("Transport") & "")
            End If
        Catch ex As Exception
            MDCOUTHELP.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Each incoming machine challan is joined to the outgoing challan it answers through DcOutNo.
    ''' Unit is that outgoing challan's ToUnit, and the user name comes from tblUserMst through
    ''' I.UserID.
    ''' </summary>
    Public Function MDCInHELP(ByVal DefText As String, ByVal strcond As String) As MDCINType
        Dim frmH As frmHelp
        ReDim StrColName(12) : ReDim StrColCap(12) : ReDim StrColWidth(12)
        StrColName(0) = "DCINNO"
        StrColName(1) = "DCINDT"
        StrColName(2) = "DcOutNo"
        StrColName(3) = "DcOutdt"
        StrColName(4) = "Unit"
        StrColName(5) = "UnitID"
        StrColName(6) = "Remarks"
        StrColName(7) = "UserID"
        StrColName(8) = "UserName"

        StrColCap(0) = "DcinNo"
        StrColCap(1) = "DcinDt"
        StrColCap(2) = "DcoutNo"
        StrColCap(3) = "DcOutdt"
        StrColCap(4) = "Unit"
        StrColCap(5) = "UnitID"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "UserID"
        StrColCap(8) = "User"


        ' UserID is shown with width 100 while UserName gets 0, even though both are copied into
        ' the result.
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 0

        ' Distinct removes duplicates produced by the four-table join. The newest incoming challan
        ' is listed first because of the descending DcinNo order.
        HelpQry = " Select Distinct DCinNo,convert(varchar(10),DcinDt,103) as DCinDt, O.DcoutNo," _
            & "Convert(Varchar(10),DcOutdt,103) as DcoutDt ,  G.AccName as Unit,G.AccID as UnitID," _
            & "I.Remarks,U.UserId, U.UserName " _
            & " from tblMachDcinhdr I,tblMachDCOuthdr O,tblGenMst G,tblUserMst U  where O.DcOutNo = I.dcOutNo " _
            & "And O.ToUnit=G.AccID And U.UserID=I.UserID " & strcond & " Order by " _
            & "I.DcinNo desc"
        frmH = New frmHelp
        If frmH.PopulateControls(0, "Machine Dc IN Help", 1, Trim(DefText), True) = True Then frmH.ShowDialog()
        frmH.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                MDCInHELP.REt = True
                MDCInHELP.DcInNo = Val(HelpDT.Rows(0)("DCInNo"))
                MDCInHELP.DcInDt = Trim(HelpDT.Rows(0)("DcInDt"))
                MDCInHELP.DcoutNo = Val(HelpDT.Rows(0)("DcOutNo"))
                MDCInHELP.DcoutDt = Trim(HelpDT.Rows(0)("dcOutDt"))
                MDCInHELP.Unit = Trim(HelpDT.Rows(0)("Unit"))
                MDCInHELP.UnitId = Val(HelpDT.Rows(0)("UnitId"))
                MDCInHELP.Remarks = Trim(HelpDT.Rows(0)("Remarks") & "")
                ' The User field is filled from the UserName column, not from a column named User.
                MDCInHELP.User = Trim(HelpDT.Rows(0)("UserName"))
                MDCInHELP.UserId = Val(HelpDT.Rows(0)("UserID"))

            End If
        Catch ex As Exception
            ' Because REt was already set True at the top of the block, a failed read must reset
            ' it here so callers do not act on a partly filled result.
            MDCInHELP.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
End Namespace
