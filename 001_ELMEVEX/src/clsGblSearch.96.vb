' Each lookup here fills the shared column arrays StrColName, StrColCap and StrColWidth and the
' shared HelpQry text, then opens frmHelp modally and reads the first row of the shared HelpDT
' table into a typed result whose Ret field reports whether a row came back. The arrays and query
' must be set before PopulateControls is called, because the form is given no other description of
' the grid. HelpDT is read only after the dialog has closed and been disposed, so it lives outside
' the form. StrCond is pasted into the SQL after the fixed joins, so callers pass text that starts
' with " And".
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Looks up a dyeing work order with its supplier, order, buyer and knit program, returning
    ''' them as one WONO_TYPE; StrDefText is trimmed before being handed to the form.
    ''' </summary>
    Public Function Dye_WONO_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As WONO_TYPE
        'PROCEDURE MODIFIED FOR HANDLE EXCEPTION...
        'StrDefText used for FrmHelp Text Box text assigning
        'StrDefHelpName used for Help Caption
        Dim Wono As WONO_TYPE

        '0 -> Dyeing WorkOrderId
        '1 -> WorkOrderNo
        '2 -> W.O Date
        StrColName = New Object(12) {}
        ' Caption and width arrays are indexed like StrColName, so the same index describes one
        ' grid column in all three arrays.
        StrColCap = New Object(12) {}
        StrColWidth = New Object(12) {}

        StrColName(0) = "DP_WorkOrder_Id"
        StrColName(1) = "DP_WorkOrder_No"
        StrColName(2) = "DP_WorkOrder_Date"
        StrColName(3) = "Supplier_Id"
        StrColName(4) = "AccName"
        StrColName(5) = "JWPNo"
        StrColName(6) = "IpoNo"
        StrColName(7) = "StyleNo"
        StrColName(8) = "BuyerId"
        StrColName(9) = "Buyer"
        StrColName(10) = "KP_Id"
        StrColName(11) = "KP_No"


        StrColCap(0) = "Dyeing WorkOrderId"
        StrColCap(1) = "WorkOrderNo"
        StrColCap(2) = "WorkOrder Date"
        StrColCap(3) = "SupplierId"
        StrColCap(4) = "Supplier"
        StrColCap(5) = "JWPNo"
        StrColCap(6) = "IpoNo"
        StrColCap(7) = "Style"
        StrColCap(8) = "BuyerId"
        StrColCap(9) = "Buyer"
        StrColCap(10) = "KPId"
        StrColCap(11) = "KP No"

        ' A width of 0 is given to the id columns (work order, supplier, buyer, knit program),
        ' whose values are still read back from HelpDT by position below.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 150
        StrColWidth(10) = 0
        StrColWidth(11) = 80

        ' Joining the detail tables repeats each header once per detail line, and Distinct
        ' collapses those repeats to one row per combination; style 103 formats the dates as
        ' dd/mm/yyyy text.
        HelpQry = " Select Distinct tblDyeWorkOrderHdr.DP_WorkOrder_Id,tblDyeWorkOrderHdr.DP_WorkOrder_No,Convert(Varchar(10),tblDyeWorkOrderHdr.DP_WorkOrder_Date,103) as DP_WorkOrder_Date,tblDyeWorkOrderHdr.Supplier_Id,tblGenMst.AccName,tblOrderHdr.JWPNo,tblOrderHdr.IpoNo,tblOrderHdr.StyleNo,tblBuyerMst.BuyerId,tblBuyerMst.Buyer," & _
                  " tblKnitProgramHdr.KP_Id,tblKnitProgramHdr.KP_No From tblDyeWorkOrderHdr,tblGenMst,tblOrderHdr,tblBuyerMst,tblKnitProgramHdr,tblDyeWorkOrderDtl,tblKnitProgramDtl " & _
                  " Where 1=1 " & _
                  " And tblBuyerMst.BuyerId = tblOrderHdr.BuyerId And tblGenMst.AccId = tblDyeWorkOrderHdr.Supplier_Id " & _
                  " And tblDyeWorkOrderDtl.DP_WorkOrder_Id=tblDyeWorkOrderHdr.DP_WorkOrder_Id and tblKnitProgramHdr.KP_Id=tblKnitProgramDtl.KP_Id And tblKnitProgramHdr.KP_Id = tblDyeWorkOrderHdr.KP_Id And tblKnitProgramHdr.Ipono = tblOrderHdr.IpoNo " & StrCond & " Order By tblDyeWorkOrderHdr.DP_WorkOrder_Id Desc"
        ' The help caption comes from the caller here, unlike the Distinct helpers, which fix
        ' their own captions.
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls((1), StrDefHelpName, 1, VB.Trim(StrDefText), True) Then
            FrmObj.ShowDialog()
        End If
        ' Disposing before reading is possible because the chosen row is held in HelpDT, not in
        ' the form.
        FrmObj.Dispose()
        Try
            ' Only row 0 is used, so the selection is whatever the form leaves first in HelpDT;
            ' zero rows means nothing was chosen.
            If HelpDT.Rows.Count <> 0 Then
                Wono.Ret = True
                ' Items are read by position, so the order of the SELECT list must match these
                ' indexes; reordering the query shifts every field.
                Wono.KP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(0))
                ' Val keeps only a leading number, so a number such as "125A" becomes 125 and one
                ' with no leading digits becomes 0.
                Wono.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(1))
                Wono.KP_WorkOrder_Date = VB.Trim(HelpDT.Rows(0).Item(2))
                Wono.Supplier_Id = Val(HelpDT.Rows(0).Item(3))
                Wono.AccName = VB.Trim(HelpDT.Rows(0).Item(4))
                ' ToString turns a database NULL into an empty string; fields trimmed without it
                ' would raise a cast error on NULL and end up in the Catch.
                Wono.JWPNo = VB.Trim(HelpDT.Rows(0).Item(5).ToString)
                Wono.IpoNo = Val(HelpDT.Rows(0).Item(6))
                Wono.StyleNo = VB.Trim(HelpDT.Rows(0).Item(7).ToString)
                Wono.BuyerId = Val(HelpDT.Rows(0).Item(8))
                Wono.Buyer = VB.Trim(HelpDT.Rows(0).Item(9))
                Wono.KP_Id = Val(HelpDT.Rows(0).Item(10))
                Wono.KP_No = VB.Trim(HelpDT.Rows(0).Item(11))
            Else
                Wono.Ret = False
            End If
        Catch ex As Exception
            ' Any failure while copying fields gives Ret False and shows the full exception text,
            ' but fields copied before the failure stay set.
            Wono.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Wono
    End Function
    ''' <summary>
    ''' Looks up a grey fabric issue together with the dyeing work order it belongs to and that
    ''' order's supplier, style and buyer.
    ''' </summary>
    Public Function GreyaFabric_Issue_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As GreyFabric_TYPE
        'PROCEDURE MODIFIED FOR HANDLE EXCEPTION...
        Dim Issue As GreyFabric_TYPE

        ' Thirteen columns, indexes 0 to 12, all of which are filled and later read back by the
        ' same positions.
        StrColName = New Object(13) {}
        StrColCap = New Object(13) {}
        StrColWidth = New Object(13) {}

        StrColName(0) = "GreyFabric_Issue_Id"
        StrColName(1) = "GreyFabric_IssueNo"
        StrColName(2) = "GreyFabric_Issue_Date"
        StrColName(3) = "StyleNo"
        StrColName(4) = "DP_WorkOrder_Id"
        StrColName(5) = "DP_WorkOrder_No"
        StrColName(6) = "DP_WorkOrder_Date"
        StrColName(7) = "Supplier_Id"
        StrColName(8) = "AccName"
        StrColName(9) = "JWPNo"
        StrColName(10) = "IpoNo"
        StrColName(11) = "BuyerId"
        StrColName(12) = "Buyer"

        StrColCap(0) = "IssueId"
        StrColCap(1) = "Issue No"
        StrColCap(2) = "Issue Date"
        StrColCap(3) = "Style"
        StrColCap(4) = "WorkOrderId"
        StrColCap(5) = "WoNo"
        StrColCap(6) = "WoDate"
        StrColCap(7) = "SupplierId"
        StrColCap(8) = "Supplier"
        StrColCap(9) = "JWPNo"
        StrColCap(10) = "IpoNo"
        StrColCap(11) = "BuyerId"
        StrColCap(12) = "Buyer"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        StrColWidth(11) = 0
        StrColWidth(12) = 100


        ' The issue detail, work order detail and knit program detail tables are joined only as
        ' row filters; Distinct removes the duplicate rows they cause.
        HelpQry = " Select Distinct IH.GreyFabric_Issue_Id,GreyFabric_IssueNo,Convert(varchar(10),GreyFabric_Issue_Date,103) as GreyFabric_Issue_Date," & _
                  "OH.StyleNo,WH.DP_WorkOrder_Id, WH.DP_WorkOrder_No,Convert(Varchar(10),WH.DP_WorkOrder_Date,103) as DP_WorkOrder_Date,IH.Supplier_Id,G.AccName,OH.JWPNo,OH.IpoNo,B.BuyerId,B.Buyer " & _
                  " From tblGreyFabricIssuehdr IH,tblGreyFabricIssueDtl GFID,tblDyeWorkOrderHdr WH,tblGenMst G,tblOrderHdr OH,tblBuyerMst B,tblKnitProgramHdr KH, " & _
                  " tblDyeWorkOrderDtl WD,tblKnitProgramDtl KD" & _
                  " Where IH.GreyFabric_Issue_Id=GFID.GreyFabric_Issue_Id " & _
                  " and IH.DP_WorkOrder_Id=WH.DP_WorkOrder_Id And B.BuyerId = OH.BuyerId And G.AccId = IH.Supplier_Id " & _
                  " And WD.DP_WorkOrder_Id=WH.DP_WorkOrder_Id and KH.KP_Id=KD.KP_Id And KH.KP_Id = WH.KP_Id And KH.Ipono = OH.IpoNo  " & StrCond & " Order By IH.GreyFabric_Issue_Id Desc "
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(1, StrDefHelpName, 1, VB.Trim(StrDefText), True) Then
            FrmObj.ShowDialog()
        End If
        FrmObj.Dispose()
        ' Same single-row read as the work order lookup, with Ret False on an empty table or on
        ' any conversion error.
        Try
            If HelpDT.Rows.Count <> 0 Then
                Issue.Ret = True
                Issue.GreyFabric_Issue_Id = Val(HelpDT.Rows(0).Item(0))
                Issue.GreyFabric_IssueNo = Val(HelpDT.Rows(0).Item(1))
                Issue.GreyFabric_Issue_Date = VB.Trim(HelpDT.Rows(0).Item(2))
                Issue.StyleNo = VB.Trim(HelpDT.Rows(0).Item(3).ToString)
                ' Work order id, number and date land in the KP_WorkOrder fields of
                ' GreyFabric_TYPE, from positions 4 to 6 of the query.
                Issue.KP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(4))
                Issue.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(5))
                Issue.KP_WorkOrder_Date = VB.Trim(HelpDT.Rows(0).Item(6))
                Issue.Supplier_Id = Val(HelpDT.Rows(0).Item(7))
                Issue.AccName = VB.Trim(HelpDT.Rows(0).Item(8))
                ' JWPNo and StyleNo are read through ToString so a NULL in the order header does
                ' not abort the copy.
                Issue.JWPNo = VB.Trim(HelpDT.Rows(0).Item(9).ToString)
                Issue.IpoNo = Val(HelpDT.Rows(0).Item(10))
                Issue.BuyerId = Val(HelpDT.Rows(0).Item(11))
                Issue.Buyer = VB.Trim(HelpDT.Rows(0).Item(12))
            Else
                Issue.Ret = False
            End If
        Catch ex As Exception
            Issue.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Issue
    End Function

    ''' <summary>
    ''' Returns one distinct buyer from whatever table or view the caller names in StrTblName, which
    ''' must expose BuyerId and Buyer columns.
    ''' </summary>
    Public Function DistinctBuyerHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As OverAllType
        'DefText used for FrmHelp Text Box text assigning
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "BuyerId"
        StrColName(1) = "Buyer"

        StrColCap(0) = "BuyerId"
        StrColCap(1) = "Buyer"

        ' The id column gets width 0 and the name column takes the full 420.
        StrColWidth(0) = 0
        StrColWidth(1) = 420
        ' StrTblName goes straight into the FROM clause and StrCond after "Where 1=1", so both are
        ' SQL text chosen by the caller.
        HelpQry = " Select Distinct BuyerId,Buyer  from  " & StrTblName & " Where 1=1  " & _
                  StrCond & " Order by BuyerId Desc "
        Dim frmObj As New frmHelp
        If frmObj.PopulateControls(1, "Buyer Help", 1, VB.Trim(DefText), True) Then
            frmObj.ShowDialog()
        End If
        frmObj.Dispose()
        Try
            ' There is no Else branch, so with zero rows Ret is left at the value the function's
            ' return variable starts with rather than being set explicitly.
            If HelpDT.Rows.Count <> 0 Then
                DistinctBuyerHelp.Ret = True
                ' Columns are read by name here, so this read does not depend on the order of the
                ' SELECT list.
                DistinctBuyerHelp.BuyerId = Val(HelpDT.Rows(0).Item("BuyerId"))
                DistinctBuyerHelp.Buyer = VB.Trim(HelpDT.Rows(0).Item("Buyer"))
            End If
        Catch ex As Exception
            DistinctBuyerHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return DistinctBuyerHelp
    End Function

    ''' <summary>
    ''' Same pattern as DistinctBuyerHelp, but for GarmentId and Garment from a caller-named table
    ''' or view.
    ''' </summary>
    Public Function DistinctGarmentHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As OverAllType
        'DefText used for FrmHelp Text Box text assigning
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "GarmentId"
        StrColName(1) = "Garment"

        StrColCap(0) = "GarmentId"
        StrColCap(1) = "Garment"

        StrColWidth(0) = 0
        StrColWidth(1) = 420
        ' Ordering by GarmentId descending lists the highest ids first.
        HelpQry = " Select Distinct GarmentId,Garment  from  " & StrTblName & " Where 1=1  " & _
                  StrCond & " Order by GarmentId Desc "
        Dim frmObj As New frmHelp
        If frmObj.PopulateControls(1, "Garment Help", 1, VB.Trim(DefText), True) Then
            frmObj.ShowDialog()
        End If
        frmObj.Dispose()
        Try
            ' As in the buyer helper, an empty result leaves Ret unset here, and only an exception
            ' sets it to False.
            If HelpDT.Rows.Count <> 0 Then
                DistinctGarmentHelp.Ret = True
                DistinctGarmentHelp.GarmentId = Val(HelpDT.Rows(0).Item("GarmentId"))
                DistinctGarmentHelp.Garment = VB.Trim(HelpDT.Rows(0).Item("Garment"))
            End If
        Catch ex As Exception
            DistinctGarmentHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return DistinctGarmentHelp
    End Function


    ''' <summary>
    ''' Looks up a dyed fabric receipt with the work order it was received against and that order's
    ''' supplier.
    ''' </summary>
    Public Function DyedFabric_GRNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As GRNO_TYPE
        'PROCEDURE MODIFIED FOR HANDLE EXCEPTION...
        'StrDefText used for FrmHelp Text Box text assigning
        'StrDefHelpName used for Help Caption
        Dim GRNO As GRNO_TYPE
        '0 -> Receipt_Id
        '1 -> Receipt_No
        '2 -> Receipt_Date
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "DyeFabric_Receipt_Id"
        StrColName(1) = "DyeFabric_Receipt_No"
        StrColName(2) = "DyeFabric_Receipt_Date"
        StrColName(3) = "DP_WorkOrder_Id"
        StrColName(4) = "DP_WorkOrder_No"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "AccName"

        StrColCap(0) = "DyeFabric Receipt Id"
        StrColCap(1) = "ReceiptNo"
        StrColCap(2) = "ReceiptDate"
        StrColCap(3) = "WorkOrderId"
        StrColCap(4) = "WorkOrderNo"
        StrColCap(5) = "SupplierId"
        StrColCap(6) = "Supplier"

        ' Receipt, work order and supplier ids get width 0; receipt number, date, work order
        ' number and supplier name get visible widths.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 150


        ' The receipt detail table is joined only to require at least one detail line, and
        ' Distinct keeps one row per header.
        HelpQry = " Select Distinct tblDyedFabricRechdr.DyeFabric_Receipt_Id,tblDyedFabricRechdr.DyeFabric_Receipt_No,Convert(Varchar(10),tblDyedFabricRechdr.DyeFabric_Receipt_Date,103) as DyeFabric_Receipt_Date," & _
                  "tblDyeWorkOrderHdr.DP_WorkOrder_Id,tblDyeWorkOrderHdr.DP_WorkOrder_No,tblDyeWorkOrderHdr.Supplier_Id," & _
                  "tblGenMst.AccName   From tblDyedFabricRechdr,tblDyeWorkOrderHdr,tblDyedFabricRecDtl,tblGenMst " & _
                  " Where 1=1 " & _
                  " And tblDyedFabricRecDtl.DyeFabric_Receipt_Id = tblDyedFabricRechdr.DyeFabric_Receipt_Id And tblDyedFabricRechdr.DP_WorkOrder_Id = tblDyeWorkOrderHdr.DP_WorkOrder_Id And tblGenMst.AccId = tblDyeWorkOrderHdr.Supplier_Id " & StrCond & " " & _
                   " Order By tblDyedFabricRechdr.DyeFabric_Receipt_Id Desc "
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(1, StrDefHelpName, 1, VB.Trim(StrDefText), True) Then
            FrmObj.ShowDialog()
        End If
        FrmObj.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                GRNO.Ret = True
                ' Receipt fields go into the KP_Receipt fields of GRNO_TYPE, read by position 0 to
                ' 6 in SELECT order.
                GRNO.KP_Receipt_Id = Val(HelpDT.Rows(0).Item(0))
                GRNO.KP_Receipt_No = Val(HelpDT.Rows(0).Item(1))
                GRNO.KP_Receipt_Date = VB.Trim(HelpDT.Rows(0).Item(2))
                GRNO.KP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(3))
                ' The work order number passes through Val, so only its leading numeric part is
                ' kept.
                GRNO.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(4))
                GRNO.Supplier_Id = Val(HelpDT.Rows(0).Item(5))
                GRNO.AccName = VB.Trim(HelpDT.Rows(0).Item(6))
            Else
                ' Ret is set to False explicitly when the form leaves no rows.
                GRNO.Ret = False
            End If
        Catch ex As Exception
            GRNO.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return GRNO
    End Function
    ''' <summary>
    ''' Looks up a receipt of dyed grey fabric, tracing it back through the grey fabric issue to the
    ''' dyeing work order, its supplier and its reference number.
    ''' </summary>
    Public Function DYEGRNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As DYEGRNO_TYPE
        'PROCEDURE MODIFIED FOR HANDLE EXCEPTION...
        'StrDefText used for FrmHelp Text Box text assigning
        'StrDefHelpName used for Help Caption
        Dim GRNO As DYEGRNO_TYPE
        '0 -> Receipt_Id
        '1 -> Receipt_No
        '2 -> Receipt_Date
        StrColName = New Object(11) {}
        StrColCap = New Object(11) {}
        StrColWidth = New Object(11) {}

        StrColName(0) = "DyeGreyFabric_Receipt_Id"
        StrColName(1) = "DyeGreyFabric_Receipt_No"
        StrColName(2) = "DyeGreyFabric_Receipt_Date"
        StrColName(3) = "GreyFabric_Issue_Id"
        StrColName(4) = "GreyFabric_IssueNo"
        StrColName(5) = "GreyFabric_Issue_Date"
        StrColName(6) = "DP_WorkOrder_Id"
        StrColName(7) = "DP_WorkOrder_No"
        StrColName(8) = "Supplier_Id"
        StrColName(9) = "AccName"
        StrColName(10) = "RefNo"


        StrColCap(0) = "ReceiptId"
        StrColCap(1) = "ReceiptNo"
        StrColCap(2) = "ReceiptDate"
        StrColCap(3) = "IssueId"
        StrColCap(4) = "IssueNo"
        StrColCap(5) = "Issue Date"
        StrColCap(6) = "WorkOrderId"
        StrColCap(7) = "WorkOrderNo"
        StrColCap(8) = "SupplierId"
        StrColCap(9) = "Supplier"
        StrColCap(10) = "Ref No"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 150
        StrColWidth(10) = 100

        ' No detail tables are joined, so there is no Distinct here; the order, buyer and knit
        ' program tables only restrict the rows and give StrCond aliases (OH, B, PH) to filter on.
        HelpQry = " Select DGFRH.DyeGreyFabric_Receipt_Id,DGFRH.DyeGreyFabric_Receipt_No,Convert(Varchar(10),DGFRH.DyeGreyFabric_Receipt_Date,103) as DyeGreyFabric_Receipt_Date," & _
                    "  IH.GreyFabric_Issue_Id,IH.GreyFabric_IssueNo,Convert(Varchar(10),IH.GreyFabric_Issue_Date,103)as GreyFabric_Issue_Date,   " & _
                    "DH.DP_WorkOrder_Id, DH.DP_WorkOrder_No, DH.Supplier_Id, G.AccName, DH.RefNo " & _
                     " From tblDyeWorkOrderHdr DH,tblGenMst G,tblOrderHdr OH,tblBuyerMst B,tblKnitProgramHdr PH, " & _
                     " tblGreyFabricIssuehdr IH,tblDyeGreyFabricRecHdr as DGFRH  " & _
                     " Where 1 = 1" & _
                     " And B.BuyerId = OH.BuyerId And G.AccId = DH.Supplier_Id And PH.KP_Id = DH.KP_Id " & _
                     " And PH.Ipono = OH.IpoNo and DH.DP_WorkOrder_Id=IH.DP_WorkOrder_Id  " & _
                     " and IH.GreyFabric_Issue_Id=DGFRH.GreyFabric_Issue_Id " & StrCond & " Order By DGFRH.DyeGreyFabric_Receipt_Id Desc"
        Dim FrmObj As New frmHelp
        If FrmObj.PopulateControls(1, StrDefHelpName, 1, VB.Trim(StrDefText), True) Then
            FrmObj.ShowDialog()
        End If
        FrmObj.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                GRNO.Ret = True
                ' Fields are read by column name, so they must match the aliases in the query,
                ' such as DyeGreyFabric_Receipt_Date after the Convert.
                GRNO.ReceiptId = Val(HelpDT.Rows(0).Item("DyeGreyFabric_Receipt_Id"))
                GRNO.ReceiptNo = Val(HelpDT.Rows(0).Item("DyeGreyFabric_Receipt_No"))
                GRNO.ReceiptDate = VB.Trim(HelpDT.Rows(0).Item("DyeGreyFabric_Receipt_Date"))
                GRNO.IssueId = Val(HelpDT.Rows(0).Item("GreyFabric_Issue_Id"))
                GRNO.IssueNo = Val(HelpDT.Rows(0).Item("GreyFabric_IssueNo"))
                GRNO.IssueDate = VB.Trim(HelpDT.Rows(0).Item("GreyFabric_Issue_Date"))
                GRNO.WorkOrderId = Val(HelpDT.Rows(0).Item("DP_WorkOrder_Id"))
                GRNO.WorkOrderNo = Val(HelpDT.Rows(0).Item("DP_WorkOrder_No"))
                GRNO.SupplierId = Val(HelpDT.Rows(0).Item("Supplier_Id"))
                GRNO.Supplier = VB.Trim(HelpDT.Rows(0).Item("AccName"))
                ' RefNo is the only field read through ToString, so a NULL reference number
                ' becomes an empty string instead of raising an error.
                GRNO.RefNo = VB.Trim(HelpDT.Rows(0).Item("RefNo").ToString)
            Else
                GRNO.Ret = False
            End If
        Catch ex As Exception
            ' A failed conversion of any field gives Ret False and shows the exception, and the
            ' partly filled result is still returned.
            GRNO.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return GRNO
    End Function
End Class
End Namespace
