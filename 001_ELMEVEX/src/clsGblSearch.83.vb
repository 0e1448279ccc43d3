' Each function here opens a modal lookup dialog over one kind of record and returns the chosen
' row as a typed structure. Before the dialog is created, each function loads the class-level
' arrays StrColName, StrColCap and StrColWidth and the SQL text HelpQry, and appends the caller's
' StrCond to that SQL. After the dialog is disposed, each function reads row 0 of the shared
' HelpDT table. So the fields must be set before frmHelp is built, and HelpDT must be read only
' after it closes. The lookups cover process bills, fabric receipts, cities and trim receipts.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Type picks the bill source: 0 and 1 read the tblProc tables, filtered on h.Type 'F' and 'T'.
    ''' 2 reads the tblProd tables, filtered on h.Type 'G', and also requires R.BillPassFlag='Y'.
    ''' StrCond is pasted straight after the last WHERE condition and before ORDER BY, so a
    ''' non-empty value must begin with a connective such as " And ".
    ''' </summary>
    Function ProcBillHelp(ByVal DefText As String, ByVal Type As Int64, ByVal StrCond As String) As ProcBillType
        ' New Object(23) gives upper bound 23, so each array holds 24 slots, one per column in the
        ' SELECT list, in the same order.
        StrColName = New Object(23) {}
        StrColCap = New Object(23) {}
        StrColWidth = New Object(23) {}

        ' Each name here matches a column alias the query returns (for example "Vendor" for
        ' G.AccName), so entry i lines up with caption i and width i.
        StrColName(0) = "sBillno" : StrColName(1) = "BillNo" : StrColName(2) = "BillDt"
        StrColName(3) = "PINO" : StrColName(4) = "PIDT" : StrColName(5) = "Vendor"
        StrColName(6) = "VendorID" : StrColName(7) = "PIAMt" : StrColName(8) = "PaymentTerms"
        StrColName(9) = "Billamt" : StrColName(10) = "AmtDiff" : StrColName(11) = "EnteredBy"
        StrColName(12) = "UserID" : StrColName(13) = "PassedBy" : StrColName(14) = "CheckedBy"
        StrColName(15) = "Remarks" : StrColName(16) = "Company" : StrColName(17) = "CompanyID"
        StrColName(18) = "Type" : StrColName(19) = "Process" : StrColName(20) = "ProcessID"
        StrColName(21) = "Unit" : StrColName(22) = "UnitId" : StrColName(23) = "UnitType"

        StrColCap(0) = "sBillNo" : StrColCap(1) = "BillNo" : StrColCap(2) = "BillDt"
        StrColCap(3) = "PINO" : StrColCap(4) = "PIDt" : StrColCap(5) = "Vendor"
        StrColCap(6) = "VendorID" : StrColCap(7) = "PIAmt" : StrColCap(8) = "PaymentTerms"
        StrColCap(9) = "BillAmt" : StrColCap(10) = "AmtDiff" : StrColCap(11) = "EnteredBy"
        StrColCap(12) = "UserID" : StrColCap(13) = "PassedBy" : StrColCap(14) = "CheckedBy"
        StrColCap(15) = "Remarks" : StrColCap(16) = "Company" : StrColCap(17) = "CompanyID"
        StrColCap(18) = "Type" : StrColCap(19) = "Process" : StrColCap(20) = "ProcessID"
        StrColCap(21) = "Unit" : StrColCap(22) = "UnitID" : StrColCap(23) = "unitType"

        ' Width 0 goes to key and ID columns such as BillNo, VendorID, UserID, CompanyID,
        ' ProcessID and UnitId. Their values are still read back from HelpDT below, whatever width
        ' they are given.
        StrColWidth(0) = 50 : StrColWidth(1) = 0 : StrColWidth(2) = 100
        StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 100
        StrColWidth(6) = 0 : StrColWidth(7) = 100 : StrColWidth(8) = 0
        StrColWidth(9) = 100 : StrColWidth(10) = 100 : StrColWidth(11) = 100
        StrColWidth(12) = 0 : StrColWidth(13) = 50 : StrColWidth(14) = 50
        StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0
        StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 0
        StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0
        If Type = 0 Then
            ' Style 103 in convert renders BillDt and PiDt as dd/mm/yyyy text in 10 characters.
            ' Distinct merges identical rows that the joins to bill-detail and DC rows would
            ' otherwise repeat for one bill. Newest bills come first because of the descending
            ' BillNo order.
            HelpQry = " Select Distinct H.SBillNo,H.BillNo,convert(varchar(10),BillDt,103) as BillDt,   " _
                    & "PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor,   " _
                    & "G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,   " _
                    & "U.UserName as EnteredBy,U.UserID, PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID,H.type,  " _
                    & "P.ProdName as Process,P.ProdProcessId as ProcessId,PU.unitName as Unit,pd.CurrUnit as unitID,   " _
                    & "pd.cType as unitType from  tblProcBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C ,  " _
                    & "tblProcBillPassDtl BD,TblProcDCinDtl R,tblPRodProcessMst P,tblProcDcinhdr PD,  " _
                    & "KPurchaseUnit PU Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID  " _
                    & "And BD.BillNo=H.BillNo And BD.DcinNo=r.DcinNo   And PD.Dcinno=r.DcinNo And P.ProdProcessID=Pd.ProcessId  " _
                    & "and PD.CurrUnit=PU.TypeId and Pd.ctype=PU.Type  And U.UserID=H.EnterdBy  And h.Type='F' " & StrCond & _
                    " Order by H.BillNo Desc "
        ElseIf Type = 1 Then
            ' Same query as Type 0 on the same tblProc tables; only the header filter changes, to
            ' h.Type='T'.
            HelpQry = " Select Distinct H.SBillNo,H.BillNo,convert(varchar(10),BillDt,103) as BillDt,   " _
                    & "PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor,   " _
                    & "G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,   " _
                    & "U.UserName as EnteredBy,U.UserID, PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID,H.type,  " _
                    & "P.ProdName as Process,P.ProdProcessId as ProcessId,PU.unitName as Unit,pd.CurrUnit as unitId,   " _
                    & "pd.cType as unitType from  tblProcBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C ,  " _
                    & "tblProcBillPassDtl BD,TblProcDCinDtl R,tblPRodProcessMst P,tblProcDcinhdr PD,  " _
                    & "KPurchaseUnit PU Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID  " _
                    & "And BD.BillNo=H.BillNo And BD.DcinNo=r.DcinNo   And PD.Dcinno=r.DcinNo And P.ProdProcessID=Pd.ProcessId  " _
                    & "and PD.CurrUnit=PU.TypeId and Pd.ctype=PU.Type  And U.UserID=H.EnterdBy  And h.Type='T' " & StrCond & _
                    " Order by H.BillNo Desc "
        ElseIf Type = 2 Then
            ' Uses the tblProd header, detail and DC tables in place of the tblProc ones. It keeps
            ' only DC lines whose BillPassFlag is 'Y', and filters on h.Type='G'.
            HelpQry = " Select Distinct H.SBillNo,H.BillNo,convert(varchar(10),BillDt,103) as BillDt,   " _
                  & "PINO,convert(Varchar(10),PiDt,103) as PIDt,G.AccName as Vendor,   " _
                  & "G.AccID as VendorID,PIAmt,PaymentTerms,Billamt,AmtDiff,   " _
                  & "U.UserName as EnteredBy,U.UserID, PassedBy, CheckedBy, H.Remarks, c.Company, c.companyID,H.type,  " _
                  & "P.ProdName as Process,P.ProdProcessId as ProcessId,PU.unitName as Unit,pd.CurrUnit as unitId,   " _
                  & "pd.cType as unitType from  tblProdBillPasshdR H,tblUserMst U,tblGenMst G,tblCompanyMst C ,  " _
                  & "tblProdBillPassDtl BD,TblProdDCinDtl R,tblPRodProcessMst P,tblProdDcinhdr PD,  " _
                  & "KPurchaseUnit PU Where G.AccID = H.VendorID And C.CompanyID = H.CompanyID  " _
                  & "And BD.BillNo=H.BillNo And BD.DcinNo=r.DcinNo   And PD.Dcinno=r.DcinNo And P.ProdProcessID=Pd.ProcessId  " _
                  & "and PD.CurrUnit=PU.TypeId and Pd.ctype=PU.Type and R.BillPassFlag='Y' And U.UserID=H.EnterdBy  And h.Type='G' " & StrCond & _
                  " Order by H.BillNo Desc "
        End If
        ' If the dialog leaves HelpDT with no rows, this structure is returned as newly created,
        ' with none of its fields filled.
        Dim tempBillType As New ProcBillType
        Dim DesignerHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True, with the trimmed DefText
        ' passed in as the starting text. Dispose runs in both cases.
        If DesignerHelp.PopulateControls(0, "Bill Help", 1, Trim(DefText), True) = True Then DesignerHelp.ShowDialog()
        DesignerHelp.Dispose()
        Try
            ' Only the first row of HelpDT is used. Val turns numeric text into a Double, taking
            ' the leading number, so "12abc" gives 12 and "abc" gives 0. Appending "" turns a
            ' DBNull into "" before CStr; CStr on a DBNull instead throws InvalidCastException,
            ' which lands in the Catch below.
            If HelpDT.Rows.Count <> 0 Then
                tempBillType.ret = True
                tempBillType.sBillNo = Val(HelpDT.Rows(0)("SBillNo"))
                tempBillType.BillNo = Val(HelpDT.Rows(0)("BillNo"))
                tempBillType.BillDt = Trim(CStr(HelpDT.Rows(0)("BillDt")))
                tempBillType.PINO = Trim(CStr(HelpDT.Rows(0)("PINO")))
                tempBillType.PIDt = Trim(CStr(HelpDT.Rows(0)("PIDt")))
                tempBillType.Vendor = Trim(CStr(HelpDT.Rows(0)("Vendor")))
                tempBillType.VendorID = Val(HelpDT.Rows(0)("VendorID"))
                tempBillType.PIAmt = Val(HelpDT.Rows(0)("PIAmt"))
                ' PaymentTerms, PassedBy, CheckedBy and Remarks use the & "" guard because they
                ' may come back null. Fields read without it must be non-null for the assignment
                ' to succeed.
                tempBillType.PaymentTerms = Trim(CStr(HelpDT.Rows(0)("PaymentTerms") & ""))
                tempBillType.BillAmt = Val(HelpDT.Rows(0)("Billamt"))
                tempBillType.AmtDiff = Val(HelpDT.Rows(0)("AmtDiff"))
                tempBillType.EnteredBy = Trim(CStr(HelpDT.Rows(0)("EnteredBy")))
                tempBillType.UserId = Val(HelpDT.Rows(0)("UserID"))
                tempBillType.PassedBy = Trim(CStr(HelpDT.Rows(0)("PassedBy") & ""))
                ' DataRow lookup by name falls back to a case-insensitive match, so "CheckedBY"
                ' finds the CheckedBy column.
                tempBillType.CheckedBy = Trim(CStr(HelpDT.Rows(0)("CheckedBY") & ""))
                tempBillType.Remarks = Trim(CStr(HelpDT.Rows(0)("Remarks") & ""))
                tempBillType.Company = Trim(CStr(HelpDT.Rows(0)("Company")))
                tempBillType.CompanyID = Val(HelpDT.Rows(0)("companyID"))
                tempBillType.Remarks = Trim(CStr(HelpDT.Rows(0)("Remarks") & ""))
                tempBillType.Type = Trim(CStr(HelpDT.Rows(0)("Type")))
                tempBillType.Process = Trim(CStr(HelpDT.Rows(0)("Process")))
                tempBillType.ProcessId = Val(HelpDT.Rows(0)("ProcessId"))
                tempBillType.Unit = Trim(CStr(HelpDT.Rows(0)("Unit")))
                tempBillType.UnitId = Val(HelpDT.Rows(0)("UnitID"))
                tempBillType.UnitType = Trim(CStr(HelpDT.Rows(0)("UnitType")))
            End If
        Catch ex As Exception
            ' ret becomes False, but any fields already copied before the failing column keep
            ' their values. The full exception text is shown to the user.
            tempBillType.ret = False
            MsgBox(ex.ToString)
        End Try
        Return tempBillType
    End Function
    ''' <summary>
    ''' Lists fabric receipts from tblFabRecHdr whose RecType is 'J' or 'B'. Each receipt is joined
    ''' to its booked order through OrderID = PoNo, and to its company unit through both UnitId and
    ''' UnitType. StrCond follows the last condition and needs a leading connective.
    ''' </summary>
    Function JobFabReceiptHelp(ByVal DefText As String, ByVal StrCond As String) As JobFabGrType
        ' Upper bound 14 gives 15 slots, while the query and the names below fill indexes 0 to 13.
        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}
        StrColName(0) = "RecSno" : StrColName(1) = "RecNO" : StrColName(2) = "RecDt" : StrColName(3) = "DcDt" : StrColName(4) = "DCNO" : StrColName(5) = "Remarks" : StrColName(6) = "IpoNo" : StrColName(7) = "PONO" : StrColName(8) = "OrderNo" : StrColName(9) = "Buyer" : StrColName(10) = "Buyerid" : StrColName(11) = "Company" : StrColName(12) = "CompanyId" : StrColName(13) = "RecType"

        StrColCap(0) = "Recsno" : StrColCap(1) = "RecNO" : StrColCap(2) = "RecDt" : StrColCap(3) = "DcDt" : StrColCap(4) = "DCNO" : StrColCap(5) = "Remarks" : StrColCap(6) = "IpoNo" : StrColCap(7) = "PONO" : StrColCap(8) = "OrderNo" : StrColCap(9) = "Buyer" : StrColCap(10) = "Buyerid" : StrColCap(11) = "Company" : StrColCap(12) = "CompanyId" : StrColCap(13) = "RecType"

        ' As in the bill lookup, RecNo, PONO, Buyerid and CompanyId get width 0, yet their values
        ' are still read back after the dialog.
        StrColWidth(0) = 50 : StrColWidth(1) = 0 : StrColWidth(2) = 150 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 100 : StrColWidth(6) = 60 : StrColWidth(7) = 0 : StrColWidth(8) = 60 : StrColWidth(9) = 100 : StrColWidth(10) = 0 : StrColWidth(11) = 100 : StrColWidth(12) = 0

        ' RecDt and DcDt come out as dd/mm/yyyy in char(10). Results run from the highest RecNo
        ' down.
        HelpQry = " Select R.RecsNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt,   " & _
                        "R.DCNO,R.Remarks as Remarks,O.IpoNo,R.PONO,O.OrderNo,O.Buyer,O.Buyerid,K.Company,K.CompanyId,R.RecType  " & _
                        "from qrybookedorders as O,tblFabRecHdr as R,kvcompanyunit as K  " & _
                        "where R.RecType in ('J','B') and O.OrderID = R.PoNo   " & _
                        "and R.UnitId = K.CompanyId and R.UnitType = K.Type " & _
                        StrCond & " order by R.RecNo Desc "
        Dim tempJobFabGrType As New JobFabGrType
        Dim DesignerHelp As New frmHelp
        If DesignerHelp.PopulateControls(0, "Fabric Receipt Help", 1, Trim(DefText), True) = True Then DesignerHelp.ShowDialog()
        DesignerHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                tempJobFabGrType.ret = True
                tempJobFabGrType.RecSno = Val(HelpDT.Rows(0)("RecsNo"))
                tempJobFabGrType.RecNo = Val(HelpDT.Rows(0)("RecNo"))
                tempJobFabGrType.RecDt = Trim(CStr(HelpDT.Rows(0)("RecDt")))
                ' DcDt, DcNo and Remarks use the & "" guard, so a null in them yields "" rather
                ' than an exception.
                tempJobFabGrType.DcDt = Trim(CStr(HelpDT.Rows(0)("DcDt") & ""))
                tempJobFabGrType.DcNo = Trim(CStr(HelpDT.Rows(0)("DcNo") & ""))
                tempJobFabGrType.Remarks = Trim(CStr(HelpDT.Rows(0)("Remarks") & ""))
                tempJobFabGrType.IpoNo = Trim(CStr(HelpDT.Rows(0)("IPONO")))
                ' OrderId is taken from R.PONO, which the join makes equal to O.OrderID of the
                ' booked order.
                tempJobFabGrType.OrderId = Val(HelpDT.Rows(0)("PONO"))
                tempJobFabGrType.OrderNo = Trim(CStr(HelpDT.Rows(0)("OrderNo")))
                tempJobFabGrType.Buyer = Trim(CStr(HelpDT.Rows(0)("Buyer")))
                tempJobFabGrType.BuyerId = Val(HelpDT.Rows(0)("BuyerId"))
                tempJobFabGrType.Company = Trim(CStr(HelpDT.Rows(0)("Company")))
                tempJobFabGrType.CompanyId = Val(HelpDT.Rows(0)("CompanyId"))
                tempJobFabGrType.RecType = Trim(CStr(HelpDT.Rows(0)("RecType")))
            End If
        Catch ex As Exception
            tempJobFabGrType.ret = False
            MsgBox(ex.ToString)
        End Try
        Return tempJobFabGrType
    End Function
    ''' <summary>
    ''' Both parameters are optional, so a call with no arguments lists every city ordered by name.
    ''' </summary>
    Function ELMEVEX_City_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_City
        StrColName = New Object(5) {}
        StrColCap = New Object(5) {}
        StrColWidth = New Object(5) {}
        StrColName(0) = "City_Id" : StrColName(1) = "City_Code" : StrColName(2) = "City_Name" : StrColName(3) = "Active" : StrColName(4) = "IsSecondary"
        StrColCap(0) = "City Id" : StrColCap(1) = "City Code" : StrColCap(2) = "City Name" : StrColCap(3) = "Active" : StrColCap(4) = "IsSecondary"
        StrColWidth(0) = 0 : StrColWidth(1) = 150 : StrColWidth(2) = 360 : StrColWidth(3) = 0 : StrColWidth(4) = 0
        ' "where 1=1" gives StrCond a condition to follow, so it can always be added as " and ..."
        ' even when it is the only filter.
        HelpQry = " select City_Id,City_Code,City_Name,Active,IsSecondary  from ELMEVEX_CITY_MST as PCM where 1=1 "
        HelpQry += StrCond
        HelpQry += " Order by City_Name"
        Dim tempELMEVEX_City As New ELMEVEX_City
        Dim DesignerHelp As New frmHelp
        ' This lookup passes 2 as the first PopulateControls argument, where the other lookups
        ' pass 0.
        If DesignerHelp.PopulateControls(2, "City Master Help", 1, Trim(StrDefText), True) = True Then DesignerHelp.ShowDialog()
        DesignerHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                tempELMEVEX_City.Ret = True
                ' The first three fields are read by position, so City_Id, City_Code and City_Name
                ' must stay first, second and third in the SELECT. City_Code passes through Val,
                ' so "12A" becomes 12 and "A12" becomes 0.
                tempELMEVEX_City.City_Id = Val(HelpDT.Rows(0)(0))
                tempELMEVEX_City.City_Code = Val(HelpDT.Rows(0)(1))
                tempELMEVEX_City.City_Name = Trim(CStr(HelpDT.Rows(0)(2)))
                tempELMEVEX_City.Active = Trim(CStr(HelpDT.Rows(0)("Active")))
                tempELMEVEX_City.IsSecondary = Trim(CStr(HelpDT.Rows(0)("IsSecondary")))
            End If
        Catch ex As Exception
            ' Errors are only displayed here; the structure is still returned afterwards.
            MsgBox(ex.ToString)
        End Try
        Return tempELMEVEX_City
    End Function
    ''' <summary>
    ''' Same lookup as JobFabReceiptHelp but over tblTrimRecHdr. It adds a fifteenth column, GateNo,
    ''' so all slots 0 to 14 of the arrays are used. The result uses the same JobFabGrType
    ''' structure, so callers can treat fabric and trim receipts alike.
    ''' </summary>
    Function JobTrimReceiptHelp(ByVal DefText As String, ByVal StrCond As String) As JobFabGrType
        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}
        StrColName(0) = "Recsno" : StrColName(1) = "RecNO" : StrColName(2) = "RecDt" : StrColName(3) = "DcDt" : StrColName(4) = "DCNO" : StrColName(5) = "Remarks" : StrColName(6) = "IpoNo" : StrColName(7) = "PONO" : StrColName(8) = "OrderNo" : StrColName(9) = "Buyer" : StrColName(10) = "Buyerid" : StrColName(11) = "Company" : StrColName(12) = "CompanyId" : StrColName(13) = "Rectype" : StrColName(14) = "GateNo"

        ' Column 0 holds RecsNo but is captioned "GrNo" here, unlike the fabric lookup.
        StrColCap(0) = "GrNo" : StrColCap(1) = "RecNO" : StrColCap(2) = "RecDt" : StrColCap(3) = "DcDt" : StrColCap(4) = "DCNO" : StrColCap(5) = "Remarks" : StrColCap(6) = "IpoNo" : StrColCap(7) = "PONO" : StrColCap(8) = "OrderNo" : StrColCap(9) = "Buyer" : StrColCap(10) = "Buyerid" : StrColCap(11) = "Company" : StrColCap(12) = "CompanyId" : StrColCap(13) = "Rectype" : StrColCap(14) = "GateNo"

        StrColWidth(0) = 50 : StrColWidth(1) = 0 : StrColWidth(2) = 150 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 100 : StrColWidth(6) = 60 : StrColWidth(7) = 0 : StrColWidth(8) = 60 : StrColWidth(9) = 100 : StrColWidth(10) = 0 : StrColWidth(11) = 100 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0

        ' GateNo is selected as the literal '' so the result has the column the arrays and the
        ' copy-back below expect.
        HelpQry = " Select R.RecsNo,R.RecNo,convert(char(10),R.RecDt,103) as RecDt,convert(char(10),R.DcDt,103) as DcDt,   " & _
                        "R.DCNO,R.Remarks as Remarks,O.IpoNo,R.PONO,O.OrderNo,O.Buyer,O.Buyerid,K.Company,K.CompanyId,R.RecType,'' as GateNo  " & _
                        "from qrybookedorders as O,tblTrimRecHdr as R,kvcompanyunit as K  " & _
                        "where R.RecType in ('J','B') and O.OrderID = R.PoNo   " & _
                        "and R.UnitId = K.CompanyId and R.UnitType = K.Type " & _
                        StrCond & " order by R.RecNo Desc "
        Dim tempJobFabGrType As New JobFabGrType
        Dim DesignerHelp As New frmHelp
        If DesignerHelp.PopulateControls(0, "Trim Receipt Help", 1, Trim(DefText), True) = True Then DesignerHelp.ShowDialog()
        DesignerHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                tempJobFabGrType.ret = True
                ' "REcsNo" finds the RecsNo column through the case-insensitive fallback of
                ' DataRow name lookup.
                tempJobFabGrType.RecSno = Val(HelpDT.Rows(0)("REcsNo"))
                tempJobFabGrType.RecNo = Val(HelpDT.Rows(0)("RecNo"))
                tempJobFabGrType.RecDt = Trim(CStr(HelpDT.Rows(0)("RecDt")))
                tempJobFabGrType.DcDt = Trim(CStr(HelpDT.Rows(0)("DcDt") & ""))
                tempJobFabGrType.DcNo = Trim(CStr(HelpDT.Rows(0)("DcNo") & ""))
                tempJobFabGrType.Remarks = Trim(CStr(HelpDT.Rows(0)("Remarks") & ""))
                tempJobFabGrType.IpoNo = Trim(CStr(HelpDT.Rows(0)("IPONO")))
                tempJobFabGrType.OrderId = Val(HelpDT.Rows(0)("PONO"))
                tempJobFabGrType.OrderNo = Trim(CStr(HelpDT.Rows(0)("OrderNo")))
                tempJobFabGrType.Buyer = Trim(CStr(HelpDT.Rows(0)("Buyer")))
                tempJobFabGrType.BuyerId = Val(HelpDT.Rows(0)("BuyerId"))
                tempJobFabGrType.Company = Trim(CStr(HelpDT.Rows(0)("Company")))
                tempJobFabGrType.CompanyId = Val(HelpDT.Rows(0)("CompanyId"))
                tempJobFabGrType.RecType = Trim(CStr(HelpDT.Rows(0)("RecType")))
                ' GateNo always comes from the constant '' in the query, so this assigns an empty
                ' string.
                tempJobFabGrType.GateNo = Trim(CStr(HelpDT.Rows(0)("GateNo")))
            End If
        Catch ex As Exception
            tempJobFabGrType.ret = False
            MsgBox(ex.ToString)
        End Try
        Return tempJobFabGrType
    End Function
End Class
End Namespace
