' Offers lookup dialogs for yarn and finished-fabric purchase orders, finished-fabric and trim
' goods receipts, and terms templates. Every method follows the same order. It resizes and fills
' the shared StrColName, StrColCap and StrColWidth arrays and builds the shared HelpQry SQL text.
' It opens an frmHelp dialog only when PopulateControls returns True, disposes it, and then copies
' the first row of the shared HelpDT table into a typed result. Because the arrays, HelpQry and
' HelpDT are class-level state rather than parameters, they must be set before PopulateControls is
' called and read before another lookup reuses them.
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' The three arrays are parallel: index i in each describes the same grid column, and
    ''' StrColName entries match the aliases produced by HelpQry. DefText is trimmed and passed to
    ''' PopulateControls as its text argument.
    ''' </summary>
    Public Function YarnPONO_Help(DefText As String, StrCond As String, Optional blnPoClose As Boolean = True) As TrimPOType

        ' ReDim without Preserve discards whatever a previous lookup left in these shared arrays.
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)

        StrColName(0) = "Yarn_Po_Id"
        StrColName(1) = "Yarn_Pono"
        StrColName(2) = "PoDt"
        StrColName(3) = "DelDt"
        StrColName(4) = "Vendor_Id"
        StrColName(5) = "AccName"
        StrColName(6) = "Company_Id"
        StrColName(7) = "Company"
        StrColName(8) = "Source"
        StrColName(9) = "Curr"
        ' StrColName(10) "PoNo" matches the query alias Pono, which is H.Yarn_Po_Id again. The ID
        ' therefore appears in a visible 50-wide column as well as in the zero-width one at index
        ' 0.
        StrColName(10) = "PoNo"
        StrColName(11) = "Style"


        StrColCap(0) = "PoId"
        StrColCap(1) = "Po No"
        StrColCap(2) = "Po Dt"
        StrColCap(3) = "Del Dt"
        StrColCap(4) = "Vendor Id"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "Company Id"
        StrColCap(7) = "Company"
        StrColCap(8) = "Source"
        StrColCap(9) = "Curr"
        StrColCap(10) = "PoNo"
        StrColCap(11) = "Style"

        ' Width 0 goes to the PO, vendor and company ID columns, which the result needs but are
        ' given no display width.
        StrColWidth(0) = 0
        StrColWidth(1) = 50 'Pono
        StrColWidth(2) = 70  'Po Dt
        StrColWidth(3) = 70 'Del Dt
        StrColWidth(4) = 0  'vendorId
        StrColWidth(5) = 100 'Vendor
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 50

        StrColWidth(10) = 50
        StrColWidth(11) = 50

        ' StrCond is appended straight after the join conditions, so it must be empty or start
        ' with " and". With blnPoClose left at True, only headers whose PoClose is 'N' are listed.
        If blnPoClose Then StrCond = StrCond & " and H.PoClose='N'"

        ' Style 103 in SQL Server Convert turns the PO and delivery dates into 10-character
        ' dd/mm/yyyy text, which is why PoDt and DelDt are later read as strings. The comma joins
        ' act as inner joins on company and vendor, so a header lacking either match is not
        ' listed. The descending sort on the ID lists the highest IDs first.
        HelpQry = "Select Yarn_Po_Id,H.Yarn_Pono , Convert(Varchar(10), H.Yarn_PoDate, 103) as PoDt, " + " Convert( Varchar(10), H.Yarn_DelDate, 103) as DelDt, H.Vendor_Id, G.AccName, " + " H.Company_Id, C.Company, H.Source, H.Currc as Curr, " + "  H.Yarn_Po_Id as Pono,h.styleref as Style From tblYarnPurchaseHdr H, " + " tblCompanyMst C, tblGenMst G Where H.Company_Id = C.CompanyId" + " And G.AccId = H.Vendor_Id " + StrCond + " Order by H.Yarn_Po_Id Desc "


        Dim frmYarnPOHelp As New frmHelp

        ' The form is disposed whether or not the dialog was shown, and only then is HelpDT read,
        ' so the result is taken from HelpDT rather than from the form.
        If frmYarnPOHelp.PopulateControls(1, "Yarn PoNo Help", 1, Trim(DefText), True) = True Then
            frmYarnPOHelp.ShowDialog()
        End If
        frmYarnPOHelp.Dispose()

        Try
            ' With no rows in HelpDT, Ret is not set here and no field is filled.
            If HelpDT.Rows.Count <> 0 Then
                YarnPONO_Help.Ret = True
                YarnPONO_Help.POID = Val(HelpDT.Rows(0)("Yarn_Po_Id"))
                YarnPONO_Help.PurNo = Trim(HelpDT.Rows(0)("Yarn_Pono"))
                ' Columns read with .ToString turn a database NULL into an empty string. Columns
                ' passed straight to Trim, such as PoDt, AccName and Company, throw on NULL and
                ' land in the Catch.
                YarnPONO_Help.PoDt = Trim(HelpDT.Rows(0)("PoDt"))
                YarnPONO_Help.DelDt = Trim(HelpDT.Rows(0)("DelDt").ToString)
                YarnPONO_Help.Vendor = Trim(HelpDT.Rows(0)("AccName"))
                YarnPONO_Help.vendorId = Val(HelpDT.Rows(0)("Vendor_Id"))
                YarnPONO_Help.Company = Trim(HelpDT.Rows(0)("Company"))
                YarnPONO_Help.CompanyId = Val(HelpDT.Rows(0)("Company_Id"))
                YarnPONO_Help.Source = Trim(HelpDT.Rows(0)("Source").ToString)
                YarnPONO_Help.Curr = Trim(HelpDT.Rows(0)("Curr").ToString)
                YarnPONO_Help.Style = Trim(HelpDT.Rows(0)("Style").ToString)

            End If
        Catch ex As Exception
            ' Fields assigned before the failing one keep their values, so callers should test Ret
            ' before using any field.
            YarnPONO_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Lists rows of tblTermsTemplate sorted by name and narrowed by StrCond. Only the name column
    ''' has display width.
    ''' </summary>
    Function TemplateHelp(Optional StrDefText As String = "", Optional StrCond As String = "") As TemplateType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        StrColName(0) = "Terms_Template_Id"
        StrColName(1) = "Terms_TemplateName"
        StrColName(2) = "TemplateType"


        StrColCap(0) = "Template_Id"
        StrColCap(1) = "TemplateName"
        StrColCap(2) = "Template Type"


        StrColWidth(0) = 0
        StrColWidth(1) = 500
        StrColWidth(2) = 0


        ' "Where 1=1" lets StrCond always begin with " and". An empty StrCond returns every
        ' template.
        HelpQry = " select Terms_Template_Id,Terms_TemplateName,TemplateType from tblTermsTemplate " &
    " Where 1=1 " & StrCond & " Order by Terms_TemplateName "


        Dim frmTemplateHelp As New frmHelp

        If frmTemplateHelp.PopulateControls(1, "Template Help", 1, Trim(StrDefText), True) = True Then
            frmTemplateHelp.ShowDialog()
        End If
        frmTemplateHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                TemplateHelp.Ret = True
                TemplateHelp.TemplateId = Val(HelpDT.Rows(0)("Terms_Template_Id"))
                TemplateHelp.TemplateName = Trim(HelpDT.Rows(0)("Terms_TemplateName"))
                ' TemplateType is read without .ToString, so a NULL type throws and sets Ret to
                ' False.
                TemplateHelp.TemplateType = Trim(HelpDT.Rows(0)("TemplateType"))

            End If
        Catch ex As Exception
            TemplateHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other lookups here, this one sets Ret to False explicitly when HelpDT has no
    ''' rows.
    ''' </summary>
    Public Function GrNoHelp(Optional StrDefText As String = "", Optional StrCond As String = "") As GrNoType
        ReDim StrColName(8)
        ReDim StrColCap(8)
        ReDim StrColWidth(8)

        StrColName(0) = "FinFabric_Gr_Id"
        StrColName(1) = "FinFabric_Gr_No"
        StrColName(2) = "FinFabric_Gr_Date"
        StrColName(3) = "FinFabric_Dc_No"
        StrColName(4) = "FinFabric_Dc_Date"
        StrColName(5) = "FinFabric_Pono"
        StrColName(6) = "FinFabric_PoDate"
        StrColName(7) = "AccName"


        StrColCap(0) = "GR ID"
        StrColCap(1) = "GR No"
        StrColCap(2) = "GR Date"
        StrColCap(3) = "DC No"
        StrColCap(4) = "DC Date"
        StrColCap(5) = "PoNo"
        StrColCap(6) = "Po Date"
        StrColCap(7) = "Vendor"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 200

        ' Joining the receipt detail table yields one row per detail line, and Distinct folds them
        ' back to one row per receipt. Receipts with no detail lines drop out. Only the GR date is
        ' converted to dd/mm/yyyy text; the DC and PO dates come back as database date values.
        HelpQry = " Select Distinct H.FinFabric_Gr_Id,H.FinFabric_Gr_No,Convert(varchar(10),H.FinFabric_Gr_Date,103) as FinFabric_Gr_Date, H.FinFabric_Dc_No,H.FinFabric_Dc_Date,PH.FinFabric_Pono,PH.FinFabric_PoDate,G.AccName From tblFinFabricPurchaseHdr PH,tblFinFabricReceiptHdr H ,tblGenMst G,tblFinFabricReceiptDtl D Where 1=1 " & " And PH.FinFabric_Po_Id = H.FinFabric_Po_Id And PH.Vendor_Id = G.AccId And  H.FinFabric_Gr_Id=D.FinFabric_Gr_Id " & StrCond & " ORDER BY H.FinFabric_Gr_Id DESC "

        Dim frmGrNoHelp As New frmHelp
        If frmGrNoHelp.PopulateControls(1, "GR No Help", 1, Trim(StrDefText), True) = True Then
            frmGrNoHelp.ShowDialog()
        End If
        frmGrNoHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                GrNoHelp.Ret = True
                ' Values are read by position, so reordering the Select list changes which field
                ' each value lands in. GR No passes through Val, so "12A" becomes 12 and text with
                ' no leading digits becomes 0.
                GrNoHelp.FinFabric_Gr_Id = Val(HelpDT.Rows(0).Item(0))
                GrNoHelp.FinFabric_Gr_No = Val(HelpDT.Rows(0).Item(1))
                GrNoHelp.FinFabric_Gr_Date = Trim(HelpDT.Rows(0).Item(2))
                GrNoHelp.FinFabric_Dc_No = Trim(HelpDT.Rows(0).Item(3).ToString)
                ' Trim on a date value converts it to text in the current culture's format, unlike
                ' the style-103 text of the GR date.
                GrNoHelp.FinFabric_Dc_Date = Trim(HelpDT.Rows(0).Item(4))
                GrNoHelp.FinFabric_Pono = Trim(HelpDT.Rows(0).Item(5))
                GrNoHelp.FinFabric_PoDate = Trim(HelpDT.Rows(0).Item(6))
                GrNoHelp.AccName = Trim(HelpDT.Rows(0).Item(7))
            Else
                GrNoHelp.Ret = False
            End If
        Catch ex As Exception
            GrNoHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Finished-fabric PO lookup that returns the same TrimPOType as YarnPONO_Help. It fills PONO,
    ''' PoType and PurType instead of POID and Style.
    ''' </summary>
    Function FinishedFabric_DistinctPONO_Help(DefText As String, StrCond As String, Optional blnPoClose As Boolean = True) As TrimPOType

        ReDim StrColName(11)
        ReDim StrColCap(11)
        ReDim StrColWidth(11)

        StrColName(0) = "PoNo"
        StrColName(1) = "PurNo"
        StrColName(2) = "PoDt"
        StrColName(3) = "DelDt"
        StrColName(4) = "Vendor_Id"
        StrColName(5) = "AccName"
        StrColName(6) = "Company_Id"
        StrColName(7) = "Company"
        StrColName(8) = "Source"
        StrColName(9) = "Curr"
        StrColName(10) = "PurType"
        StrColName(11) = "PoType"
        StrColCap(0) = "Po id"
        StrColCap(1) = "Po No"
        StrColCap(2) = "Po Dt"
        StrColCap(3) = "Del Dt"
        StrColCap(4) = "Vendor Id"
        StrColCap(5) = "Vendor"
        StrColCap(6) = "Company Id"
        StrColCap(7) = "Company"
        StrColCap(8) = "Source"
        StrColCap(9) = "Curr"
        StrColCap(10) = "PurType"
        StrColCap(11) = "PoType"

        StrColWidth(0) = 0 'Pono
        StrColWidth(1) = 50 'Pono
        StrColWidth(2) = 70  'Po Dt
        StrColWidth(3) = 70 'Del Dt
        StrColWidth(4) = 0  'vendorId
        StrColWidth(5) = 100 'Vendor
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 50
        StrColWidth(10) = 0
        StrColWidth(11) = 0

        ' As in the yarn lookup, StrCond must be empty or start with " and". The default
        ' blnPoClose keeps only headers whose PoClose is 'N'.
        If blnPoClose Then StrCond = StrCond & " and H.PoClose='N'"

        ' The join to tblFinFabricPurchaseDtl repeats each header once per detail line. Distinct
        ' collapses the repeats, and headers with no detail lines drop out. PurType and PoType
        ' have zero width, so they are fetched only for the result.
        HelpQry = " Select Distinct H.FinFabric_Po_Id as Pono,H.FinFabric_Pono as PurNO, Convert(Varchar(10), H.FinFabric_PoDate," & _
                  " 103) as PoDt,  " & _
                  " Convert( Varchar(10), H.FinFabric_DelDate, 103) as DelDt, H.Vendor_Id, G.AccName, " & _
                  "  H.Company_Id, C.Company, H.Source, H.Currc as Curr, " & _
                  "  H.PurType_O_G as PurType, H.PoType_R_A as PoType From tblFinFabricPurchaseHdr H, " & _
                  " tblFinFabricPurchaseDtl D,tblCompanyMst C, tblGenMst G " & _
                  "Where H.FinFabric_Po_Id=D.FinFabric_Po_Id And " & _
                  " H.Company_Id = C.CompanyId And " & _
                  "G.AccId = H.Vendor_Id " & StrCond & " Order by H.FinFabric_Po_Id Desc "

        Dim frmtPoHelp As New frmHelp

        If frmtPoHelp.PopulateControls(1, "Finished Fabric PoNo Help", 1, Trim(DefText), True) = True Then
            frmtPoHelp.ShowDialog()
        End If
        frmtPoHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                FinishedFabric_DistinctPONO_Help.Ret = True
                ' "PurNo" finds the alias PurNO because DataTable column lookup ignores case when
                ' no other column differs only in case.
                FinishedFabric_DistinctPONO_Help.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
                ' PONO is taken by position from column 0, the FinFabric_Po_Id alias, and
                ' converted with Val.
                FinishedFabric_DistinctPONO_Help.PONO = Val(HelpDT.Rows(0).Item(0))
                FinishedFabric_DistinctPONO_Help.PoDt = Trim(HelpDT.Rows(0).Item("PoDt"))
                FinishedFabric_DistinctPONO_Help.DelDt = Trim(HelpDT.Rows(0).Item("DelDt").ToString)
                FinishedFabric_DistinctPONO_Help.Vendor = Trim(HelpDT.Rows(0).Item("AccName"))
                FinishedFabric_DistinctPONO_Help.vendorId = Val(HelpDT.Rows(0).Item("Vendor_Id"))
                FinishedFabric_DistinctPONO_Help.Company = Trim(HelpDT.Rows(0).Item("Company"))
                FinishedFabric_DistinctPONO_Help.CompanyId = Val(HelpDT.Rows(0).Item("Company_Id"))
                FinishedFabric_DistinctPONO_Help.PoType = Trim(HelpDT.Rows(0).Item("PoType").ToString)
                FinishedFabric_DistinctPONO_Help.PurType = Trim(HelpDT.Rows(0).Item("PurType").ToString)
                FinishedFabric_DistinctPONO_Help.Source = Trim(HelpDT.Rows(0).Item("Source").ToString)
                FinishedFabric_DistinctPONO_Help.Curr = Trim(HelpDT.Rows(0).Item("Curr").ToString)
            End If
        Catch ex As Exception
            FinishedFabric_DistinctPONO_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Trim receipt lookup that joins the receipt header, PO header, vendor, company and receipt
    ''' detail tables. Vendor and company are reached through the PO header, not the receipt.
    ''' </summary>
    Public Function TrimGRNoHelp(Optional StrDefText As String = "", Optional StrCond As String = "") As TrimGrNoType

        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)

        StrColName(0) = "Trim_Gr_Id"
        StrColName(1) = "Trim_Gr_No"
        StrColName(2) = "TrimGrDate"
        StrColName(3) = "TrimPoId"
        StrColName(4) = "TrimPONo"
        StrColName(5) = "TrimPoDate"
        StrColName(6) = "TrimDelDate"
        StrColName(7) = "vendorId"
        StrColName(8) = "Vendor"
        StrColName(9) = "TrimDcNo"
        StrColName(10) = "TrimDCDate"
        StrColName(11) = "GatePassNo"
        StrColName(12) = "Remarks"
        StrColName(13) = "CompanyID"
        StrColName(14) = "Company"

        StrColCap(0) = "TrimGrId"
        StrColCap(1) = "TrimGrNo"
        StrColCap(2) = "TrimGrDate"
        StrColCap(3) = "TrimPoId"
        StrColCap(4) = "TrimPONo"
        StrColCap(5) = "TrimPoDate"
        StrColCap(6) = "TrimDelDate"
        StrColCap(7) = "vendorId"
        StrColCap(8) = "Vendor"
        StrColCap(9) = "TrimDcNo"
        StrColCap(10) = "TrimDCDate"
        StrColCap(11) = "GatePassNo"
        StrColCap(12) = "Remarks"
        StrColCap(13) = "CompanyID"
        StrColCap(14) = "Company"

        ' GatePassNo, Remarks and CompanyID get width 0 but are still copied into the result.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 150
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 150


        ' Char(10) with style 103 gives fixed dd/mm/yyyy text. Distinct removes the repeats caused
        ' by the join to tblTrimReceiptDtl, leaving only receipts that have detail lines. StrCond
        ' follows the detail join, so it must be empty or start with " and".
        HelpQry = " Select Distinct RH.Trim_Gr_Id,RH.Trim_Gr_No,convert(char(10),RH.Trim_Gr_Date,103) as TrimGrDate,  " & " PH.Trim_Po_Id as TrimPoId, Trim_Pono as TrimPONo,convert(char(10),PH.Trim_PoDate,103) as TrimPoDate, " & " convert(char(10),PH.Trim_DelDate,103) as TrimDelDate,  G.AccId as vendorId,G.AccName as Vendor,Trim_Dc_No as TrimDcNo,  convert(char(10),RH.Trim_Dc_Date,103) as TrimDCDate,Gate_Pass_No as GatePassNo,Remarks,C.CompanyID, " & " C.Company  From tblTrimReceiptHdr as RH,tblTrimPurchaseHdr as PH,tblGenMst as G,tblCompanyMst as C,tblTrimReceiptDtl as TRD    Where(RH.Trim_Po_Id = PH.Trim_Po_Id And G.AccID = PH.Vendor_Id And C.CompanyID = PH.Company_ID)  and  RH.Trim_Gr_Id=TRD.Trim_Gr_Id  " & StrCond & " Order by RH.Trim_Gr_Id desc  "

        Dim frmTrimGRNoHelp As New frmHelp

        If frmTrimGRNoHelp.PopulateControls(1, "Trim GRNo Help", 1, Trim(StrDefText), True) = True Then
            frmTrimGRNoHelp.ShowDialog()
        End If
        frmTrimGRNoHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' "ret" and "Ret" name the same member, since VB identifiers ignore case.
                TrimGRNoHelp.ret = True
                TrimGRNoHelp.TrimGrId = Val(HelpDT.Rows(0)("Trim_Gr_Id"))
                ' TrimGrNo and TrimPONo go through Val, so non-numeric text becomes 0 or its
                ' leading digits.
                TrimGRNoHelp.TrimGrNo = Val(HelpDT.Rows(0)("Trim_Gr_No"))
                TrimGRNoHelp.TrimGrDate = Trim(HelpDT.Rows(0)("TrimGrDate"))
                TrimGRNoHelp.TrimPoId = Val(HelpDT.Rows(0)("TrimPoId"))
                TrimGRNoHelp.TrimPONo = Val(HelpDT.Rows(0)("TrimPONo"))
                TrimGRNoHelp.TrimPoDate = Trim(HelpDT.Rows(0)("TrimPoDate"))
                TrimGRNoHelp.TrimDelDate = Trim(HelpDT.Rows(0)("TrimDelDate").ToString)
                TrimGRNoHelp.vendorId = Val(HelpDT.Rows(0)("vendorId"))
                ' Vendor and Company are read without .ToString, so a NULL there throws to the
                ' Catch. The columns using .ToString become empty strings instead.
                TrimGRNoHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                TrimGRNoHelp.TrimDcNo = Trim(HelpDT.Rows(0)("TrimDcNo").ToString)
                TrimGRNoHelp.TrimDCDate = Trim(HelpDT.Rows(0)("TrimDCDate").ToString)
                TrimGRNoHelp.GatePassNo = Trim(HelpDT.Rows(0)("GatePassNo").ToString)
                TrimGRNoHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks").ToString)
                TrimGRNoHelp.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                TrimGRNoHelp.Company = Trim(HelpDT.Rows(0)("Company"))
            End If
        Catch ex As Exception
            TrimGRNoHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
