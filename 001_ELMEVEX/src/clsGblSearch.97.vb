' Provides list lookups for dyeing and finishing documents: dyed-fabric QC, dye re-process,
' dyed-fabric issue, finished-fabric receipt and finished-fabric QC. Each function runs the same
' sequence. It loads the shared StrColName, StrColCap and StrColWidth arrays and the shared
' HelpQry string, opens a frmHelp dialog, then copies row 0 of the shared HelpDT table into its
' return value and sets Ret to True. The arrays and the query must be set before PopulateControls
' is called, and array positions, SELECT columns and the row indexes read afterward must line up
' one to one. Ret is False when HelpDT has no rows or when any part of the copy throws.
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Searches dyed-fabric QC headers joined to their receipt, dye work order and supplier
    ''' account, and returns the chosen QC with those linked values. StrDefText is trimmed before it
    ''' reaches PopulateControls, StrDefHelpName is passed unchanged, and StrCond is spliced into
    ''' the WHERE clause.
    ''' </summary>
    Public Function Dyed_QCNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As QCNO_TYPE
        Dim InttmpCnt As Integer
        Dim StrTmp As String
        ' An upper bound of 9 gives ten slots per array; indices 0 to 8 are filled below, one per
        ' selected column, and slot 9 stays Nothing.
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)

        ' Each name matches a HelpQry column by position, so name, caption and width at the same
        ' index all describe the same selected column.
        StrColName(0) = "DyeFabric_Qc_Id"
        StrColName(1) = "DyeFabric_Qc_No"
        StrColName(2) = "DyeFabric_Qc_Date"
        StrColName(3) = "DyeFabric_Receipt_Id"
        StrColName(4) = "DyeFabric_Receipt_No"
        StrColName(5) = "DP_WorkOrder_Id"
        StrColName(6) = "DP_WorkOrder_No"
        StrColName(7) = "Supplier_Id"
        StrColName(8) = "AccName"

        StrColCap(0) = "Dyed QCId"
        StrColCap(1) = "Dyed QCNo"
        StrColCap(2) = "Dyed QCDate"
        StrColCap(3) = "Dyed ReceiptId"
        StrColCap(4) = "Dyed ReceiptNo"
        StrColCap(5) = "Dyed WorkOrderId"
        StrColCap(6) = "WorkOrderNo"
        StrColCap(7) = "SupplierId"
        StrColCap(8) = "Supplier"

        ' Every Id column gets width 0, while the numbers, date and supplier name get positive
        ' widths; a column added to the query needs an entry at the same index in all three
        ' arrays.
        StrColWidth(0) = 0
        StrColWidth(1) = 70
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 150

        ' Distinct is needed because joining tblDyedFabricQcDtl repeats each header once per
        ' detail row, so a QC with three detail lines gives three identical rows that collapse to
        ' one. Where 1=1 lets every condition start with And. StrCond sits just before Order By,
        ' so it must begin with a space and And, for example " And tblDyeWorkOrderHdr.Supplier_Id
        ' = 5". Unlike the other lookups, the QC date is selected without a style 103 conversion.
        HelpQry = " Select Distinct " & _
                  "tblDyedFabricQchdr.DyeFabric_Qc_Id,tblDyedFabricQchdr.DyeFabric_Qc_No," & _
                  "tblDyedFabricQchdr.DyeFabric_Qc_Date,tblDyedFabricRechdr.DyeFabric_Receipt_Id," & _
                  "tblDyedFabricRechdr.DyeFabric_Receipt_No,tblDyeWorkOrderHdr.DP_WorkOrder_Id," & _
                  "tblDyeWorkOrderHdr.DP_WorkOrder_No,tblDyeWorkOrderHdr.Supplier_Id,tblGenMst.AccName " & _
                  "From tblDyedFabricQchdr,tblDyedFabricRechdr,tblDyeWorkOrderHdr,tblDyedFabricQcDtl,tblGenMst " & _
                  "Where 1=1 " & _
                  " And tblGenMst.AccId = tblDyeWorkOrderHdr.Supplier_Id" & _
                  " And tblDyedFabricQcDtl.DyeFabric_Qc_Id = tblDyedFabricQchdr.DyeFabric_Qc_Id" & _
                  " And tblDyedFabricRechdr.DP_WorkOrder_Id = tblDyeWorkOrderHdr.DP_WorkOrder_Id " & _
                  " and tblDyedFabricRechdr.DyeFabric_Receipt_Id=tblDyedFabricQchdr.DyeFabric_Receipt_Id " & _
                    StrCond & _
                    " Order By tblDyedFabricQchdr.DyeFabric_Qc_Id Desc"


        Dim FormHelp As New frmHelp

        ' When PopulateControls returns False the dialog is skipped, but HelpDT is still read
        ' below, so Ret then reflects whatever rows HelpDT already holds.
        If FormHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FormHelp.ShowDialog()
        End If
        ' HelpDT is read after the form is disposed, so the selected row has to live outside the
        ' form.
        FormHelp.Dispose()

        Try
            ' Only row 0 is read, and its indexes 0 to 8 follow the SELECT order, so reordering
            ' the query changes which field each line fills.
            If HelpDT.Rows.Count <> 0 Then
                Dyed_QCNO_HELP.Ret = True
                ' Val keeps only the leading numeric part and stops at the first other character,
                ' so "12/A" gives 12 and "QC12" gives 0.
                Dyed_QCNO_HELP.KP_QC_Id = Val(HelpDT.Rows(0)(0))
                Dyed_QCNO_HELP.KP_QC_No = Val(HelpDT.Rows(0)(1))
                ' Trim first converts the cell to String; a DBNull cell raises a cast error here,
                ' which the Catch turns into Ret = False plus a message box with the exception
                ' text.
                Dyed_QCNO_HELP.KP_QC_Date = Trim(HelpDT.Rows(0)(2))
                Dyed_QCNO_HELP.KP_Receipt_Id = Val(HelpDT.Rows(0)(3))
                Dyed_QCNO_HELP.KP_Receipt_No = Val(HelpDT.Rows(0)(4))
                Dyed_QCNO_HELP.KP_WorkOrder_Id = Val(HelpDT.Rows(0)(5))
                Dyed_QCNO_HELP.KP_WorkOrder_No = Val(HelpDT.Rows(0)(6))
                Dyed_QCNO_HELP.Supplier_Id = Val(HelpDT.Rows(0)(7))
                Dyed_QCNO_HELP.AccName = Trim(HelpDT.Rows(0)(8))
            Else
                Dyed_QCNO_HELP.Ret = False
            End If
        Catch ex As Exception
            Dyed_QCNO_HELP.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Looks up dye re-process entries through their work order, knit program, order and buyer, and
    ''' returns re-process, work order, supplier, order and buyer values in one ReProc_TYPE.
    ''' </summary>
    Public Function Dye_ReProc_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As ReProc_TYPE
        Dim InttmpCnt As Integer
        Dim StrTmp As String
        ' An upper bound of 13 gives fourteen slots; indices 0 to 12 match the thirteen selected
        ' columns.
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)

        StrColName(0) = "DP_ReProcess_Id"
        StrColName(1) = "DP_ReProcess_No"
        StrColName(2) = "DP_ReProcess_Date"
        StrColName(3) = "DP_WorkOrder_Id"
        StrColName(4) = "DP_WorkOrder_No"
        StrColName(5) = "DP_WorkOrder_Date"
        StrColName(6) = "Supplier_Id"
        StrColName(7) = "AccName"
        StrColName(8) = "JWPNo"
        StrColName(9) = "IpoNo"
        StrColName(10) = "StyleNo"
        StrColName(11) = "BuyerId"
        StrColName(12) = "Buyer"

        StrColCap(0) = "ReProc Id"
        StrColCap(1) = "ReProc No"
        StrColCap(2) = "ReProc Date"
        StrColCap(3) = "Dyeing WorkOrderId"
        StrColCap(4) = "WorkOrderNo"
        StrColCap(5) = "WorkOrder Date"
        StrColCap(6) = "SupplierId"
        StrColCap(7) = "Supplier"
        StrColCap(8) = "JWPNo"
        StrColCap(9) = "IpoNo"
        StrColCap(10) = "Style"
        StrColCap(11) = "BuyerId"
        StrColCap(12) = "Buyer"


        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 90
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 150
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 150

        ' Dates go through Convert(Varchar(10), ..., 103), so HelpDT holds them as dd/mm/yyyy
        ' text. The join runs from work order to knit program by KP_Id, from knit program to order
        ' by Ipono, and from order to buyer by BuyerId, so a work order missing any of these links
        ' is left out. Distinct collapses the rows repeated by tblDyeWorkOrderDtl. StrCond must
        ' begin with " And" because the preceding condition ends without one.
        HelpQry = " Select Distinct DP_ReProcess_Id,DP_ReProcess_No,Convert(Varchar(10),DP_ReProcess_Date,103) as DP_ReProcess_Date," & _
                  " tblDyeWorkOrderHdr.DP_WorkOrder_Id,tblDyeWorkOrderHdr.DP_WorkOrder_No, " & _
                  " Convert(Varchar(10),tblDyeWorkOrderHdr.DP_WorkOrder_Date,103) as DP_WorkOrder_Date," & _
                  "tblDyeWorkOrderHdr.Supplier_Id, " & _
                  " tblGenMst.AccName,tblOrderHdr.JWPNo,tblOrderHdr.IpoNo,tblOrderHdr.StyleNo,tblBuyerMst.BuyerId,tblBuyerMst.Buyer " & _
                  " From tblDyeWorkOrderHdr,tblGenMst,tblOrderHdr,tblBuyerMst,tblKnitProgramHdr,tblDyeWorkOrderDtl,tblDyeReProcessHdr " & _
                  " Where 1=1 " & _
                  " And tblBuyerMst.BuyerId = tblOrderHdr.BuyerId And tblGenMst.AccId = tblDyeWorkOrderHdr.Supplier_Id " & _
                  "  And tblDyeWorkOrderDtl.DP_WorkOrder_Id=tblDyeWorkOrderHdr.DP_WorkOrder_Id and " & _
                  "  tblKnitProgramHdr.KP_Id = tblDyeWorkOrderHdr.KP_Id And tblDyeReProcessHdr.DP_WorkOrder_Id=tblDyeWorkOrderHdr.DP_WorkOrder_Id And " & _
                  " tblKnitProgramHdr.Ipono = tblOrderHdr.IpoNo " & StrCond & " Order By tblDyeReProcessHdr.DP_ReProcess_Id Desc"

        Dim FormHelp As New frmHelp

        If FormHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FormHelp.ShowDialog()
        End If
        FormHelp.Dispose()

        Try
            ' Indexes 0 to 12 follow the SELECT list above in order.
            If HelpDT.Rows.Count <> 0 Then
                Dye_ReProc_Help.Ret = True
                Dye_ReProc_Help.DP_ReProcess_Id = Val(HelpDT.Rows(0)(0))
                Dye_ReProc_Help.DP_ReProcess_No = Val(HelpDT.Rows(0)(1))
                Dye_ReProc_Help.DP_ReProcess_Date = Trim(HelpDT.Rows(0)(2))
                Dye_ReProc_Help.DP_WorkOrder_Id = Val(HelpDT.Rows(0)(3))
                Dye_ReProc_Help.DP_WorkOrder_No = Val(HelpDT.Rows(0)(4))
                Dye_ReProc_Help.DP_WorkOrder_Date = Trim(HelpDT.Rows(0)(5))
                Dye_ReProc_Help.Supplier_Id = Val(HelpDT.Rows(0)(6))
                Dye_ReProc_Help.AccName = Trim(HelpDT.Rows(0)(7))
                ' Calling ToString on a DBNull cell yields an empty string, so a missing JWPNo or
                ' StyleNo becomes "" instead of raising the cast error that the Trim calls without
                ' ToString would raise.
                Dye_ReProc_Help.JWPNo = Trim(HelpDT.Rows(0)(8).ToString)
                ' IpoNo is read with Val, so only its leading numeric part survives; a value such
                ' as "45B" is stored as 45.
                Dye_ReProc_Help.IpoNo = Val(HelpDT.Rows(0)(9))
                Dye_ReProc_Help.StyleNo = Trim(HelpDT.Rows(0)(10).ToString)
                Dye_ReProc_Help.BuyerId = Val(HelpDT.Rows(0)(11))
                Dye_ReProc_Help.Buyer = Trim(HelpDT.Rows(0)(12))
            Else
                Dye_ReProc_Help.Ret = False
            End If
        Catch ex As Exception
            Dye_ReProc_Help.Ret = False
            MsgBox(ex.ToString)
        End Try


    End Function

    ''' <summary>
    ''' Looks up dyed-fabric issue headers together with their dye work order, supplier and
    ''' reference number.
    ''' </summary>
    Public Function FinishFabric_Issue_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As FinishFabric_TYPE
        Dim InttmpCnt As Integer
        Dim StrTmp As String
        ' An upper bound of 8 gives nine slots; the eight selected columns use indices 0 to 7.
        ReDim StrColName(8)
        ReDim StrColCap(8)
        ReDim StrColWidth(8)

        StrColName(0) = "DyedFabric_Issue_Id"
        StrColName(1) = "DyedFabric_IssueNo"
        StrColName(2) = "DyedFabric_Issue_Date"
        StrColName(3) = "DP_WorkOrder_Id"
        StrColName(4) = "DP_WorkOrder_No"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "AccName"
        StrColName(7) = "RefNo"

        StrColCap(0) = "IssueId"
        StrColCap(1) = "Issue No"
        StrColCap(2) = "Issue Date"
        StrColCap(3) = "WorkOrderId"
        StrColCap(4) = "WoNo"
        StrColCap(5) = "SupplierId"
        StrColCap(6) = "Supplier"
        StrColCap(7) = "RefNo"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 150
        StrColWidth(7) = 100

        ' Every table is aliased, so StrCond must use DH, DWD, G, OH, B, PH or DFIH rather than
        ' full table names. B, OH and PH add no selected columns; they limit results to work
        ' orders whose knit program leads to an order with a buyer record, and they let StrCond
        ' filter on those tables. Distinct removes the repeats caused by DWD.
        HelpQry = "Select Distinct DFIH.DyedFabric_Issue_Id,DFIH.DyedFabric_IssueNo," & _
                  " Convert(Varchar(10),DFIH.DyedFabric_Issue_Date,103)as DyedFabric_Issue_Date, " & _
                  " DH.DP_WorkOrder_Id, DH.DP_WorkOrder_No, DH.Supplier_Id, G.AccName, DH.RefNo " & _
                  " From tblDyeWorkOrderHdr DH,tblDyeWorkOrderDtl DWD,tblGenMst G,tblOrderHdr OH,tblBuyerMst B,tblKnitProgramHdr PH, " & _
                  " tblDyedFabricIssuehdr DFIH " & _
                  " Where 1=1 " & _
                  " And B.BuyerId = OH.BuyerId And G.AccId = DH.Supplier_Id " & _
                  " And PH.KP_Id = DH.KP_Id And PH.Ipono = OH.IpoNo" & _
                  " and DH.DP_WorkOrder_Id=DWD.DP_WorkOrder_Id And DH.DP_WorkOrder_Id=DFIH.DP_WorkOrder_Id " & StrCond & _
                  " Order By DFIH.DyedFabric_Issue_Id Desc "

        Dim FormHelp As New frmHelp

        If FormHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FormHelp.ShowDialog()
        End If
        FormHelp.Dispose()

        Try
            ' Indexes 0 to 7 follow the aliased SELECT list in order.
            If HelpDT.Rows.Count <> 0 Then
                FinishFabric_Issue_Help.Ret = True
                FinishFabric_Issue_Help.DyedFabric_Issue_Id = Val(HelpDT.Rows(0)(0))
                FinishFabric_Issue_Help.DyedFabric_IssueNo = Val(HelpDT.Rows(0)(1))
                FinishFabric_Issue_Help.DyedFabric_Issue_Date = Trim(HelpDT.Rows(0)(2))
                FinishFabric_Issue_Help.DP_WorkOrder_Id = Val(HelpDT.Rows(0)(3))
                FinishFabric_Issue_Help.DP_WorkOrder_No = Val(HelpDT.Rows(0)(4))
                FinishFabric_Issue_Help.Supplier_Id = Val(HelpDT.Rows(0)(5))
                ' Here the supplier name is stored in a field called Supplier, while the other
                ' lookups use AccName.
                FinishFabric_Issue_Help.Supplier = Trim(HelpDT.Rows(0)(6))
                ' ToString turns a null RefNo into an empty string instead of a cast error.
                FinishFabric_Issue_Help.RefNo = Trim(HelpDT.Rows(0)(7).ToString)
            Else
                FinishFabric_Issue_Help.Ret = False
            End If
        Catch ex As Exception
            FinishFabric_Issue_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up finished-fabric receipt headers with their dye work order and supplier. It returns
    ''' a GRNO_TYPE whose KP_ prefixed fields hold the finished-fabric receipt and work order
    ''' values.
    ''' </summary>
    Public Function FinishedFabric_GRNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As GRNO_TYPE
        Dim InttmpCnt As Integer
        Dim StrTmp As String
        ' An upper bound of 7 gives eight slots; indices 0 to 6 hold the seven selected columns.
        ReDim StrColName(7)
        ReDim StrColCap(7)
        ReDim StrColWidth(7)

        StrColName(0) = "FinFabric_Receipt_Id"
        StrColName(1) = "FinFabric_Receipt_No"
        StrColName(2) = "FinFabric_Receipt_Date"
        StrColName(3) = "DP_WorkOrder_Id"
        StrColName(4) = "DP_WorkOrder_No"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "AccName"

        StrColCap(0) = "FinFabric Receipt Id"
        StrColCap(1) = "ReceiptNo"
        StrColCap(2) = "ReceiptDate"
        StrColCap(3) = "WorkOrderId"
        StrColCap(4) = "WorkOrderNo"
        StrColCap(5) = "SupplierId"
        StrColCap(6) = "Supplier"


        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 150

        ' Distinct collapses rows multiplied by both detail tables: a receipt with 2 detail lines
        ' on a work order with 3 detail lines yields 6 joined rows, which appear once. The receipt
        ' date arrives as dd/mm/yyyy text through style 103. StrCond lands after the supplier join
        ' and before Order By.
        HelpQry = " Select Distinct tblFinishFabricRechdr.FinFabric_Receipt_Id,tblFinishFabricRechdr.FinFabric_Receipt_No," & _
                  "Convert(Varchar(10),tblFinishFabricRechdr.FinFabric_Receipt_Date,103) as FinFabric_Receipt_Date,tblDyeWorkOrderHdr.DP_WorkOrder_Id," & _
                  "tblDyeWorkOrderHdr.DP_WorkOrder_No,tblDyeWorkOrderHdr.Supplier_Id,tblGenMst.AccName  " & _
                  " From tblFinishFabricRechdr,tblDyeWorkOrderHdr,tblDyeWorkOrderDtl,tblFinishFabricRecDtl,tblGenMst " & _
                  " Where 1=1 " & _
                  " And tblFinishFabricRecDtl.FinFabric_Receipt_Id = tblFinishFabricRecHdr.FinFabric_Receipt_Id and" & _
                  " tblDyeWorkOrderHdr.DP_WorkOrder_Id=tblDyeWorkOrderDtl.DP_WorkOrder_Id" & _
                  " And tblFinishFabricRecHdr.DP_WorkOrder_Id = tblDyeWorkOrderHdr.DP_WorkOrder_Id And tblGenMst.AccId = tblDyeWorkOrderHdr.Supplier_Id " & StrCond & _
                  "  Order By tblFinishFabricRecHdr.FinFabric_Receipt_Id Desc "


        Dim FormHelp As New frmHelp

        If FormHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FormHelp.ShowDialog()
        End If
        FormHelp.Dispose()

        Try
            ' Indexes 0 to 6 follow the SELECT list above.
            If HelpDT.Rows.Count <> 0 Then
                FinishedFabric_GRNO_HELP.Ret = True
                FinishedFabric_GRNO_HELP.KP_Receipt_Id = Val(HelpDT.Rows(0)(0))
                FinishedFabric_GRNO_HELP.KP_Receipt_No = Val(HelpDT.Rows(0)(1))
                ' The date is already text from the query, so Trim only strips padding, and a null
                ' date still raises the cast error handled below.
                FinishedFabric_GRNO_HELP.KP_Receipt_Date = Trim(HelpDT.Rows(0)(2))
                FinishedFabric_GRNO_HELP.KP_WorkOrder_Id = Val(HelpDT.Rows(0)(3))
                FinishedFabric_GRNO_HELP.KP_WorkOrder_No = Val(HelpDT.Rows(0)(4))
                FinishedFabric_GRNO_HELP.Supplier_Id = Val(HelpDT.Rows(0)(5))
                FinishedFabric_GRNO_HELP.AccName = Trim(HelpDT.Rows(0)(6))
            Else
                FinishedFabric_GRNO_HELP.Ret = False
            End If
        Catch ex As Exception
            FinishedFabric_GRNO_HELP.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Follows the same layout as Dyed_QCNO_HELP but reads the finished-fabric QC and receipt
    ''' tables. It reuses QCNO_TYPE, so its KP_ prefixed fields carry finished-fabric values.
    ''' </summary>
    Public Function FinishedFabric_QCNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As QCNO_TYPE
        Dim InttmpCnt As Integer
        Dim StrTmp As String
        ' Ten slots; indices 0 to 8 match the nine selected columns, and slot 9 stays Nothing.
        ReDim StrColName(9)
        ReDim StrColCap(9)
        ReDim StrColWidth(9)

        StrColName(0) = "FinFabric_Qc_Id"
        StrColName(1) = "FinFabric_Qc_No"
        StrColName(2) = "FinFabric_Qc_Date"
        StrColName(3) = "FinFabric_Receipt_Id"
        StrColName(4) = "FinFabric_Receipt_No"
        StrColName(5) = "DP_WorkOrder_Id"
        StrColName(6) = "DP_WorkOrder_No"
        StrColName(7) = "Supplier_Id"
        StrColName(8) = "AccName"

        StrColCap(0) = "QC Id"
        StrColCap(1) = "QC No"
        StrColCap(2) = "QC Date"
        StrColCap(3) = "Receipt Id"
        StrColCap(4) = "Receipt No"
        StrColCap(5) = "WorkOrder Id"
        StrColCap(6) = "WorkOrder No"
        StrColCap(7) = "Supplier Id"
        StrColCap(8) = "Supplier"

        StrColWidth(0) = 0
        StrColWidth(1) = 70
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 150

        ' The QC date is converted with style 103 to dd/mm/yyyy text. Distinct removes the repeats
        ' from joining tblFinishFabricQcDtl. StrCond goes right before Order By and must open with
        ' " And", for example " And tblDyeWorkOrderHdr.DP_WorkOrder_Id = 7".
        HelpQry = " Select Distinct " & _
                  "tblFinishFabricQchdr.FinFabric_Qc_Id,tblFinishFabricQchdr.FinFabric_Qc_No," & _
                  "Convert(varchar(10),tblFinishFabricQchdr.FinFabric_Qc_Date,103) as FinFabric_Qc_Date,tblFinishFabricRechdr.FinFabric_Receipt_Id," & _
                  "tblFinishFabricRechdr.FinFabric_Receipt_No,tblDyeWorkOrderHdr.DP_WorkOrder_Id," & _
                  "tblDyeWorkOrderHdr.DP_WorkOrder_No,tblDyeWorkOrderHdr.Supplier_Id,tblGenMst.AccName " & _
                  "From tblFinishFabricQchdr,tblFinishFabricRechdr,tblDyeWorkOrderHdr,tblFinishFabricQcDtl,tblGenMst " & _
                  "Where 1=1 " & _
                  " And tblGenMst.AccId = tblDyeWorkOrderHdr.Supplier_Id" & _
                  " And tblFinishFabricQcDtl.FinFabric_Qc_Id = tblFinishFabricQchdr.FinFabric_Qc_Id" & _
                  " And tblFinishFabricRechdr.DP_WorkOrder_Id = tblDyeWorkOrderHdr.DP_WorkOrder_Id " & _
                  " and tblFinishFabricRechdr.FinFabric_Receipt_Id=tblFinishFabricQchdr.FinFabric_Receipt_Id " & _
                    StrCond & _
                    " Order By tblFinishFabricQchdr.FinFabric_Qc_Id Desc"


        Dim FormHelp As New frmHelp

        If FormHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FormHelp.ShowDialog()
        End If
        FormHelp.Dispose()

        Try
            ' Row 0 is mapped by index 0 to 8 in SELECT order. A numeric-looking QC or receipt
            ' number passes through Val, so "8-2" becomes 8.
            If HelpDT.Rows.Count <> 0 Then
                FinishedFabric_QCNO_HELP.Ret = True
                FinishedFabric_QCNO_HELP.KP_QC_Id = Val(HelpDT.Rows(0)(0))
                FinishedFabric_QCNO_HELP.KP_QC_No = Val(HelpDT.Rows(0)(1))
                FinishedFabric_QCNO_HELP.KP_QC_Date = Trim(HelpDT.Rows(0)(2))
                FinishedFabric_QCNO_HELP.KP_Receipt_Id = Val(HelpDT.Rows(0)(3))
                FinishedFabric_QCNO_HELP.KP_Receipt_No = Val(HelpDT.Rows(0)(4))
                FinishedFabric_QCNO_HELP.KP_WorkOrder_Id = Val(HelpDT.Rows(0)(5))
                FinishedFabric_QCNO_HELP.KP_WorkOrder_No = Val(HelpDT.Rows(0)(6))
                FinishedFabric_QCNO_HELP.Supplier_Id = Val(HelpDT.Rows(0)(7))
                FinishedFabric_QCNO_HELP.AccName = Trim(HelpDT.Rows(0)(8))
            Else
                FinishedFabric_QCNO_HELP.Ret = False
            End If
        Catch ex As Exception
            ' Any failure in the copy, such as a DBNull AccName, leaves the earlier fields partly
            ' filled but reports Ret = False.
            FinishedFabric_QCNO_HELP.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

End Class
End Namespace
