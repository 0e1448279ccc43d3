' Lets a form pick one record from a searchable list of yarn return receipts, yarn stock transfers
' or knitting QC entries, and hands that record's fields back as a typed result. Each method fills
' the class-level column arrays and HelpQry, opens frmHelp, and then copies the first row of
' HelpDT into its return value. The Ret flag on the result says whether anything came back.
' Callers can narrow the list with StrCond, which is pasted unchanged into the WHERE clause, and
' can seed the search with StrDefText and StrDefHelpName. The arrays, the query and HelpDT are
' shared across the class, so each call overwrites what the previous lookup left there.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lists return receipts that are tied to a knitting work order, together with that order's
    ''' program and order details, and returns the one picked. Ret is False when no row came back or
    ''' when copying the fields failed.
    ''' </summary>
    Public Function YarnReturnReceipt_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "",
                                        Optional ByVal StrCond As String = "") As YarnReturnReceipt_Type
        ' Upper bound 17 gives 18 slots per array. The three arrays are indexed in step, so slot n
        ' of the name, caption and width arrays all describe the same query column.
        ReDim StrColName(17), StrColCap(17), StrColWidth(17)

        ' Each name matches a column alias in HelpQry below. The same names are the keys used to
        ' read HelpDT after the dialog closes.
        StrColName(0) = "Yarn_ReturnReceipt_Id" : StrColName(1) = "Yarn_ReturnReceipt_No" : StrColName(2) = "Yarn_ReturnReceipt_Date" : StrColName(3) = "AccId"
        StrColName(4) = "AccName" : StrColName(5) = "KP_WorkOrder_Id" : StrColName(6) = "KP_WorkOrder_No" : StrColName(7) = "KP_WorkOrder_Date"
        StrColName(8) = "KP_WorkOrder_DelDate" : StrColName(9) = "IpoNo" : StrColName(10) = "IpoDt" : StrColName(11) = "StyleNo" : StrColName(12) = "JWPNo" : StrColName(13) = "ReturnType" : StrColName(14) = "Yarn_ReturnReceipt_Dc_No" : StrColName(15) = "Yarn_ReturnReceipt_Dc_Date" : StrColName(16) = "Gate_Pass_No"

        StrColCap(0) = "Return Id" : StrColCap(1) = "Return No" : StrColCap(2) = "Return Date" : StrColCap(3) = "AccId"
        StrColCap(4) = "Supplier" : StrColCap(5) = "Wo Id" : StrColCap(6) = "Wo No" : StrColCap(7) = "Wo Date"
        StrColCap(8) = "Del Date" : StrColCap(9) = "IpoNo" : StrColCap(10) = "Ipo Date" : StrColCap(11) = "Style" : StrColCap(12) = "JWP No" : StrColCap(13) = "Type" : StrColCap(14) = "Dc No" : StrColCap(15) = "Dc Date" : StrColCap(16) = "Gate Pass No"

        ' Columns given zero width, such as the ids, still come back in the selected row. That is
        ' how AccId and KP_WorkOrder_Id reach the result.
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 0
        StrColWidth(4) = 100 : StrColWidth(5) = 0 : StrColWidth(6) = 80 : StrColWidth(7) = 0
        StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 80 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 80 : StrColWidth(14) = 80 : StrColWidth(15) = 0 : StrColWidth(16) = 0

        ' Listing the tables with commas and matching them in WHERE acts as an inner join, so a
        ' receipt appears only if its work order, knit program, order and unit account rows all
        ' exist. StrCond lands right after "Where 1=1 ", so it should begin with And. Style 103
        ' renders dates as day/month/year text, and descending id order puts the newest receipts
        ' first.
        HelpQry = " Select tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Id,tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_No," _
                & "Convert(Varchar(10),tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Date,103) as Yarn_ReturnReceipt_Date,tblGenMst.AccId,tblGenMst.AccName," _
                & "tblKnitWorkOrderHdr.KP_WorkOrder_Id,tblKnitWorkOrderHdr.KP_WorkOrder_No,Convert(Varchar(10),tblKnitWorkOrderHdr.KP_WorkOrder_Date,103) as KP_WorkOrder_Date," _
                & "Convert(Varchar(10),tblKnitWorkOrderHdr.KP_WorkOrder_DelDate,103) as KP_WorkOrder_DelDate ,tblOrderHdr.IpoNo,Convert(Varchar(10),tblOrderHdr.IpoDt,103) as IpoDt," _
                & "tblOrderHdr.StyleNo,tblOrderHdr.JWPNo,tblYarnKnitReturnReceiptHdr.ReturnType,tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Dc_No,tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Dc_Date," _
                & "tblYarnKnitReturnReceiptHdr.Gate_Pass_No From tblYarnKnitReturnReceiptHdr,tblGenMst,tblKnitWorkOrderHdr,tblorderhdr,tblKnitProgramHdr  Where 1=1 " & StrCond & " " _
                & " And tblKnitWorkOrderHdr.KP_WorkOrder_Id = tblYarnKnitReturnReceiptHdr.KP_WorkOrder_Id And tblKnitProgramHdr.KP_Id = tblKnitWorkOrderHdr.KP_Id" _
                & " and tblKnitProgramHdr.Ipono = tblOrderHdr.IpoNo  and tblYarnKnitReturnReceiptHdr.UnitId=tblGenMst.AccId order by tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Id desc  "

        ' The column arrays and HelpQry are all set before the dialog is built. PopulateControls
        ' itself receives only the help name and the trimmed default text.
        Dim FindGen As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Otherwise it is disposed
        ' without being shown, and HelpDT is still read below.
        If FindGen.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FindGen.ShowDialog()
        End If
        FindGen.Dispose()

        Try
            ' Only row 0 of HelpDT is used. An empty table means nothing was chosen.
            If HelpDT.Rows.Count <> 0 Then
                YarnReturnReceipt_Help.Ret = True
                ' Val keeps the leading number in the text, so "125" gives 125 and text with no
                ' leading digits gives 0.
                YarnReturnReceipt_Help.Yarn_ReturnReceipt_Id = Val(HelpDT.Rows(0)("Yarn_ReturnReceipt_Id"))
                YarnReturnReceipt_Help.Yarn_ReturnReceipt_No = Val(HelpDT.Rows(0)("Yarn_ReturnReceipt_No"))
                ' This field is trimmed without ToString, so a database null fails the conversion
                ' to String. The failure lands in the Catch and the result returns with Ret False,
                ' while fields copied before it keep their values.
                YarnReturnReceipt_Help.Yarn_ReturnReceipt_Date = Trim(HelpDT.Rows(0)("Yarn_ReturnReceipt_Date"))
                YarnReturnReceipt_Help.AccId = Val(HelpDT.Rows(0)("AccId"))
                YarnReturnReceipt_Help.AccName = Trim(HelpDT.Rows(0)("AccName"))
                YarnReturnReceipt_Help.KP_WorkOrder_Id = Val(HelpDT.Rows(0)("KP_WorkOrder_Id"))
                YarnReturnReceipt_Help.KP_WorkOrder_No = Val(HelpDT.Rows(0)("KP_WorkOrder_No"))
                YarnReturnReceipt_Help.KP_WorkOrder_Date = Trim(HelpDT.Rows(0)("KP_WorkOrder_Date"))
                YarnReturnReceipt_Help.KP_WorkOrder_DelDate = Trim(HelpDT.Rows(0)("KP_WorkOrder_DelDate"))
                YarnReturnReceipt_Help.IpoNo = Val(HelpDT.Rows(0)("IpoNo"))
                YarnReturnReceipt_Help.IpoDt = Trim(HelpDT.Rows(0)("IpoDt"))
                ' ToString turns a database null into an empty string, so these optional columns
                ' come back as "" instead of raising an error.
                YarnReturnReceipt_Help.StyleNo = Trim(HelpDT.Rows(0)("StyleNo").ToString)
                YarnReturnReceipt_Help.JWPNo = Trim(HelpDT.Rows(0)("JWPNo").ToString)
                YarnReturnReceipt_Help.ReturnType = Trim(HelpDT.Rows(0)("ReturnType"))
                YarnReturnReceipt_Help.Yarn_ReturnReceipt_Dc_No = Trim(HelpDT.Rows(0)("Yarn_ReturnReceipt_Dc_No").ToString)
                YarnReturnReceipt_Help.Yarn_ReturnReceipt_Dc_Date = Trim(HelpDT.Rows(0)("Yarn_ReturnReceipt_Dc_Date").ToString)
                YarnReturnReceipt_Help.Gate_Pass_No = Trim(HelpDT.Rows(0)("Gate_Pass_No").ToString)
            Else
                YarnReturnReceipt_Help.Ret = False
            End If

        Catch ex As Exception
            ' Any failure while copying fields shows the full exception text in a message box and
            ' reports no selection.
            YarnReturnReceipt_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Lists only returns whose type is 'G', joined to nothing but the unit account. No work order
    ''' or order columns are selected, so those members of the result stay at their defaults.
    ''' </summary>
    Public Function YarnReturnReceiptForGeneral_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "",
                                    Optional ByVal StrCond As String = "") As YarnReturnReceipt_Type
        ' Keeps the 18-slot sizing, although only slots 0 to 8 are filled here.
        ReDim StrColName(17), StrColCap(17), StrColWidth(17)

        StrColName(0) = "Yarn_ReturnReceipt_Id" : StrColName(1) = "Yarn_ReturnReceipt_No" : StrColName(2) = "Yarn_ReturnReceipt_Date" : StrColName(3) = "AccId"
        StrColName(4) = "AccName" : StrColName(5) = "ReturnType" : StrColName(6) = "Yarn_ReturnReceipt_Dc_No" : StrColName(7) = "Yarn_ReturnReceipt_Dc_Date" : StrColName(8) = "Gate_Pass_No"


        StrColCap(0) = "Return Id" : StrColCap(1) = "Return No" : StrColCap(2) = "Return Date" : StrColCap(3) = "AccId"
        StrColCap(4) = "Supplier" : StrColCap(5) = "Type" : StrColCap(6) = "Dc No" : StrColCap(7) = "Dc Date" : StrColCap(8) = "Gate Pass No"

        ' The date column gets a visible width here, while the return type is given zero width.
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 100 : StrColWidth(3) = 0
        StrColWidth(4) = 100 : StrColWidth(5) = 0 : StrColWidth(6) = 80 : StrColWidth(7) = 100 : StrColWidth(8) = 0

        ' The 'G' type test and the account join follow StrCond, so caller conditions starting
        ' with And combine with them.
        HelpQry = " Select tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Id,tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_No," _
                & "Convert(Varchar(10),tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Date,103) as Yarn_ReturnReceipt_Date,tblGenMst.AccId,tblGenMst.AccName," _
                & "tblYarnKnitReturnReceiptHdr.ReturnType,tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Dc_No,tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Dc_Date," _
                & "tblYarnKnitReturnReceiptHdr.Gate_Pass_No From tblYarnKnitReturnReceiptHdr,tblGenMst  Where 1=1 " & StrCond & " " _
                & " and tblYarnKnitReturnReceiptHdr.ReturnType='G' and tblYarnKnitReturnReceiptHdr.UnitId=tblGenMst.AccId order by tblYarnKnitReturnReceiptHdr.Yarn_ReturnReceipt_Id desc"

        Dim FindGen As New frmHelp
        If FindGen.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FindGen.ShowDialog()
        End If
        FindGen.Dispose()

        Try
            ' Same copy pattern as the lookup above: an empty HelpDT sets Ret False, and raw Trim
            ' fields raise on null.
            If HelpDT.Rows.Count <> 0 Then
                YarnReturnReceiptForGeneral_Help.Ret = True
                YarnReturnReceiptForGeneral_Help.Yarn_ReturnReceipt_Id = Val(HelpDT.Rows(0)("Yarn_ReturnReceipt_Id"))
                YarnReturnReceiptForGeneral_Help.Yarn_ReturnReceipt_No = Val(HelpDT.Rows(0)("Yarn_ReturnReceipt_No"))
                YarnReturnReceiptForGeneral_Help.Yarn_ReturnReceipt_Date = Trim(HelpDT.Rows(0)("Yarn_ReturnReceipt_Date"))
                YarnReturnReceiptForGeneral_Help.AccId = Val(HelpDT.Rows(0)("AccId"))
                YarnReturnReceiptForGeneral_Help.AccName = Trim(HelpDT.Rows(0)("AccName"))
                YarnReturnReceiptForGeneral_Help.ReturnType = Trim(HelpDT.Rows(0)("ReturnType"))
                YarnReturnReceiptForGeneral_Help.Yarn_ReturnReceipt_Dc_No = Trim(HelpDT.Rows(0)("Yarn_ReturnReceipt_Dc_No").ToString)
                YarnReturnReceiptForGeneral_Help.Yarn_ReturnReceipt_Dc_Date = Trim(HelpDT.Rows(0)("Yarn_ReturnReceipt_Dc_Date").ToString)
                YarnReturnReceiptForGeneral_Help.Gate_Pass_No = Trim(HelpDT.Rows(0)("Gate_Pass_No").ToString)
            Else
                YarnReturnReceiptForGeneral_Help.Ret = False
            End If

        Catch ex As Exception
            YarnReturnReceiptForGeneral_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Lists yarn stock transfers, each paired with the stock request it answers, and returns the
    ''' one picked.
    ''' </summary>
    Public Function YarnStockTransfer_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "",
                                        Optional ByVal StrCond As String = "") As YarnStockTransfer_Type
        ' Upper bound 7 gives eight slots, of which the seven columns 0 to 6 are used.
        ReDim StrColName(7), StrColCap(7), StrColWidth(7)

        StrColName(0) = "Yarn_Stock_Transfer_Id" : StrColName(1) = "Yarn_Stock_TransferNo" : StrColName(2) = "Yarn_Stock_TransferDate" : StrColName(3) = "Yarn_Stock_Request_Id"
        StrColName(4) = "Yarn_Stock_RequestNo" : StrColName(5) = "Yarn_Stock_RequestDate" : StrColName(6) = "Yarn_Stock_RequiredDate"

        StrColCap(0) = "Transfer Id" : StrColCap(1) = "Transfer No" : StrColCap(2) = "Transfer Date" : StrColCap(3) = "Request Id"
        StrColCap(4) = "Request No" : StrColCap(5) = "Request Date" : StrColCap(6) = "Required Date"

        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 100 : StrColWidth(3) = 0
        StrColWidth(4) = 80 : StrColWidth(5) = 80 : StrColWidth(6) = 80

        ' Char(10) with style 103 yields fixed ten-character day/month/year text. StrCond is
        ' appended directly after the join column with no space between them, so it must start
        ' with a space, as in " And ...", or it fuses with the column name.
        HelpQry = " Select tblYarnStockTransferHdr.Yarn_Stock_Transfer_Id,tblYarnStockTransferHdr.Yarn_Stock_TransferNo, " _
                & "convert(char(10),tblYarnStockTransferHdr.Yarn_Stock_TransferDate,103) as Yarn_Stock_TransferDate,tblYarnStockTransferHdr.Yarn_Stock_Request_Id, " _
                & "tblYarnStockRequestHdr.Yarn_Stock_RequestNo,convert(char(10),tblYarnStockRequestHdr.Yarn_Stock_RequestDate,103) as Yarn_Stock_RequestDate, " _
                & "convert(char(10),tblYarnStockRequestHdr.Yarn_Stock_RequiredDate,103) as Yarn_Stock_RequiredDate " _
                & "From tblYarnStockTransferHdr,tblYarnStockRequestHdr Where 1=1 " _
                & " And tblYarnStockRequestHdr.Yarn_Stock_Request_Id = tblYarnStockTransferHdr.Yarn_Stock_Request_Id" & StrCond & "" _
                & " Order by tblYarnStockTransferHdr.Yarn_Stock_Transfer_Id desc "

        Dim FindGen As New frmHelp
        If FindGen.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FindGen.ShowDialog()
        End If
        FindGen.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                YarnStockTransfer_Help.Ret = True
                ' Fields are read by position rather than by name. The order of the SELECT list
                ' therefore decides that item 0 is the transfer id and item 6 the required date,
                ' and reordering the query changes what each member receives.
                YarnStockTransfer_Help.Yarn_Stock_Transfer_Id = Val(HelpDT.Rows(0).Item(0))
                YarnStockTransfer_Help.Yarn_Stock_TransferNo = Val(HelpDT.Rows(0).Item(1))
                YarnStockTransfer_Help.Yarn_Stock_TransferDate = Trim(HelpDT.Rows(0).Item(2))
                YarnStockTransfer_Help.Yarn_Stock_Request_Id = Val(HelpDT.Rows(0).Item(3))
                YarnStockTransfer_Help.Yarn_Stock_RequestNo = Val(HelpDT.Rows(0).Item(4))
                YarnStockTransfer_Help.Yarn_Stock_RequestDate = Trim(HelpDT.Rows(0).Item(5))
                YarnStockTransfer_Help.Yarn_Stock_RequiredDate = Trim(HelpDT.Rows(0).Item(6))
            Else
                ' An empty HelpDT leaves every field at its default and reports no selection.
                YarnStockTransfer_Help.Ret = False
            End If

        Catch ex As Exception
            YarnStockTransfer_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Lists knitting QC entries with their receipt, work order and supplier name, and returns the
    ''' one picked.
    ''' </summary>
    Public Function QCNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "",
                             Optional ByVal StrCond As String = "") As QCNO_TYPE
        ' Upper bound 11 gives twelve slots, of which the eleven columns 0 to 10 are used.
        ReDim StrColName(11), StrColCap(11), StrColWidth(11)

        StrColName(0) = "KP_QC_Id" : StrColName(1) = "KP_QC_No" : StrColName(2) = "KP_QC_Date" : StrColName(3) = "KP_Receipt_Id"
        StrColName(4) = "KP_Receipt_No" : StrColName(5) = "KP_WorkOrder_Id" : StrColName(6) = "KP_WorkOrder_No" : StrColName(7) = "KP_Receipt_Dc_No" : StrColName(8) = "KP_Receipt_Dc_Date" : StrColName(9) = "Supplier_Id" : StrColName(10) = "AccName"

        StrColCap(0) = "KP QCId" : StrColCap(1) = "KP QCNo" : StrColCap(2) = "KP QCDate" : StrColCap(3) = "KP ReceiptId"
        StrColCap(4) = "KP ReceiptNo" : StrColCap(5) = "KP WorkOrderId" : StrColCap(6) = "KP WorkOrderNo" : StrColCap(7) = "KP ReceiptDcNo" : StrColCap(8) = "KP ReceiptDcDate" : StrColCap(9) = "SupplierId" : StrColCap(10) = "Supplier"

        ' The supplier name gets the widest column. The QC, receipt, work order and supplier ids
        ' are given zero width.
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 80 : StrColWidth(3) = 0
        StrColWidth(4) = 100 : StrColWidth(5) = 0 : StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 80 : StrColWidth(9) = 0 : StrColWidth(10) = 150

        ' Joining tblKnitProgramQcDtl repeats a QC header once for each of its detail rows, and
        ' Distinct collapses those copies back to one. Because the join is inner, a QC entry with
        ' no detail rows is left out. StrCond follows all the join tests and comes before Order
        ' By.
        HelpQry = " Select Distinct tblKnitProgramQcHdr.KP_QC_Id,tblKnitProgramQcHdr.KP_QC_No,Convert(varchar(10),tblKnitProgramQcHdr.KP_QC_Date,103) as KP_QC_Date," _
                & "tblKnitProgramReceiptHdr.KP_Receipt_Id,tblKnitProgramReceiptHdr.KP_Receipt_No,tblKnitWorkOrderHdr.KP_WorkOrder_Id,tblKnitWorkOrderHdr.KP_WorkOrder_No,tblKnitProgramReceiptHdr.KP_Receipt_Dc_No,tblKnitProgramReceiptHdr.KP_Receipt_Dc_Date" _
                & ",tblKnitWorkOrderHdr.Supplier_Id,tblGenMst.AccName From tblKnitProgramQcHdr,tblKnitProgramReceiptHdr,tblKnitWorkOrderHdr,tblKnitProgramQcDtl,tblGenMst Where 1=1 " _
                & " And tblGenMst.AccId = tblKnitWorkOrderHdr.Supplier_Id And tblKnitProgramQcDtl.KP_QC_Id = tblKnitProgramQcHdr.KP_QC_Id" _
                & " And tblKnitProgramReceiptHdr.KP_WorkOrder_Id = tblKnitWorkOrderHdr.KP_WorkOrder_Id  and tblKnitProgramReceiptHdr.KP_Receipt_Id=tblKnitProgramQcHdr.KP_Receipt_Id " & StrCond & " Order By tblKnitProgramQcHdr.KP_QC_Id Desc"

        Dim FindGen As New frmHelp
        If FindGen.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FindGen.ShowDialog()
        End If
        FindGen.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                QCNO_HELP.Ret = True
                ' Read by position, as in the transfer lookup, so item 9 is Supplier_Id and item
                ' 10 is the supplier name.
                QCNO_HELP.KP_QC_Id = Val(HelpDT.Rows(0).Item(0))
                QCNO_HELP.KP_QC_No = Val(HelpDT.Rows(0).Item(1))
                QCNO_HELP.KP_QC_Date = Trim(HelpDT.Rows(0).Item(2))
                QCNO_HELP.KP_Receipt_Id = Val(HelpDT.Rows(0).Item(3))
                QCNO_HELP.KP_Receipt_No = Val(HelpDT.Rows(0).Item(4))
                QCNO_HELP.KP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(5))
                QCNO_HELP.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(6))
                ' Only the DC number uses ToString. A null DC date or supplier name in items 8 and
                ' 10 raises an error instead, landing in the Catch with Ret False.
                QCNO_HELP.KP_Receipt_Dc_No = Trim(HelpDT.Rows(0).Item(7).ToString)
                QCNO_HELP.KP_Receipt_Dc_Date = Trim(HelpDT.Rows(0).Item(8))
                QCNO_HELP.Supplier_Id = Val(HelpDT.Rows(0).Item(9))
                QCNO_HELP.AccName = Trim(HelpDT.Rows(0).Item(10))
            Else
                QCNO_HELP.Ret = False
            End If

        Catch ex As Exception
            ' The catch path clears Ret but keeps any fields already copied, so callers should
            ' check Ret before using them.
            QCNO_HELP.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function


End Class
End Namespace
