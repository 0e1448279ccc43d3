' Provides modal lookup dialogs for picking a yarn, a yarn lot or a knitting lot, and returns the
' chosen row as a typed result. Each function follows the same sequence. It first overwrites the
' shared column arrays (StrColName, StrColCap, StrColWidth) and the SQL text in HelpQry. It then
' builds a frmHelp, shows it only if PopulateControls returns True, and disposes it. Finally it
' copies the first row of the shared HelpDT table into a result whose Ret flag tells the caller
' whether a row was returned. Because these fields are shared, each call replaces the previous
' lookup's setup, so calls must not interleave.
Option Strict Off
Option Explicit On


Imports ELMEVEX.Validation

Imports Microsoft.VisualBasic.Compatibility

Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows
Imports System.Math
Imports System.Runtime.InteropServices
Namespace ELMEVEX
Partial Public Class clsGblSearch
#Region "Yarn Help"

    ''' <summary>
    ''' Returns the picked yarn with its type, content, count and unit of measure. Ret is True only
    ''' when HelpDT holds a row and every field converts without error.
    ''' </summary>
    Public Function Yarn_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCondition As String = "") As Yarn_Type

        ' An upper bound of 14 gives fifteen slots, indices 0 to 14, but only indices 0 to 13 are
        ' filled here.
        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}

        StrColName(0) = "YARN_ID"
        StrColName(1) = "YARN_CODE"
        StrColName(2) = "YARN_TYPE_ID"
        StrColName(3) = "YARN_TYPE"
        StrColName(4) = "COMPOSITION_ID"
        StrColName(5) = "CONTENT"
        StrColName(6) = "YARN_COUNT_ID"
        StrColName(7) = "YARN_COUNT_DESCRIPTION"
        StrColName(8) = "STOCK_QTY"
        StrColName(9) = "SOURCE"
        StrColName(10) = "RATE"
        StrColName(11) = "REORDERQTY"
        StrColName(12) = "UOM_ID"
        StrColName(13) = "UOMCode"

        StrColCap(0) = ""
        StrColCap(1) = "YARN CODE"
        StrColCap(2) = ""
        StrColCap(3) = "YARN TYPE"
        StrColCap(4) = ""
        StrColCap(5) = "COMPOSITION"
        StrColCap(6) = ""
        StrColCap(7) = "YARN COUNT"
        StrColCap(8) = "STOCK QTY"
        StrColCap(9) = "SOURCE"
        StrColCap(10) = "RATE"
        StrColCap(11) = "REORDERQTY"
        StrColCap(12) = ""
        StrColCap(13) = "UOM"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 120
        StrColWidth(4) = 0
        StrColWidth(5) = 180
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 60
        StrColWidth(10) = 80
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80

        ' The comma joins with WHERE equalities drop any yarn that lacks a matching content,
        ' count, type or UOM row. StrCondition is pasted straight after the last condition, so it
        ' must start with a connector such as " AND Y.YARN_TYPE_ID = 2". An empty string keeps
        ' only the base filter.
        HelpQry = " Select Y.YARN_ID,Y.YARN_CODE, YT.YARN_TYPE_ID as YarnTypeId,Yarn_Type,Y.COMPOSITION_ID as ContentId,CO.CONTENT ," & _
                 " YC.YARN_COUNT_ID as CountId, YARN_COUNT_DESCRIPTION, Y.STOCK_QTY,SOURCE,RATE,REORDERQTY,UOM_ID, UOM.UOMCode " & _
                 " From YARN_MST AS Y,tblContentMst AS CO,tblUOMMst AS UOM,tblYARNCOUNTMST AS YC,tblYARNTYPEMST AS YT" & _
                 " Where(1 = 1 And CO.CONTENTID = Y.COMPOSITION_ID And Y.YARN_COUNT_ID = YC.YARN_COUNT_ID)  AND Y.YARN_TYPE_ID = YT.YARN_TYPE_ID AND UOM.UOMID = Y.UOM_ID " & StrCondition

        ' ORDER BY is appended after StrCondition, so the condition cannot carry its own ORDER BY.
        ' The highest YARN_ID is listed first.
        HelpQry = HelpQry & " Order by Y.YARN_ID DESC"

        Dim objHelp As New frmHelp
        Dim YarnType As Yarn_Type

        ' The dialog appears only when PopulateControls returns True, but HelpDT is read below in
        ' either case.
        If objHelp.PopulateControls(3, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        ' ShowDialog does not dispose a form when it closes, so it is disposed here. The result is
        ' then taken from HelpDT, not from the form.
        objHelp.Dispose()

        Try
            ' Only the first row is used. Item indexes follow the SELECT column order, not
            ' StrColName, so adding or moving a selected column means shifting every index below.
            If HelpDT.Rows.Count <> 0 Then
                YarnType.Ret = True
                ' Val takes the leading number of the text, so "12.50" gives 12.5, and text that
                ' does not start with a number gives 0.
                YarnType.YARN_ID = Val(HelpDT.Rows(0).Item(0))
                YarnType.YARN_CODE = Trim(HelpDT.Rows(0).Item(1))
                YarnType.YARN_TYPE_ID = Val(HelpDT.Rows(0).Item(2))
                YarnType.YARN_TYPE = Trim(HelpDT.Rows(0).Item(3))
                YarnType.COMPOSITION_ID = Val(HelpDT.Rows(0).Item(4))
                YarnType.Content = Trim(HelpDT.Rows(0).Item(5))
                YarnType.YARN_COUNT_ID = Val(HelpDT.Rows(0).Item(6))
                YarnType.YARN_COUNT_DESCRIPTION = Trim(HelpDT.Rows(0).Item(7))
                YarnType.STOCK_QTY = Val(HelpDT.Rows(0).Item(8))
                ' Appending "" turns a DBNull SOURCE into an empty string before Trim. The other
                ' Trim calls have no such step, so a null in those columns raises an exception,
                ' which the Catch reports and turns into Ret = False.
                YarnType.SOURCE = Trim(HelpDT.Rows(0).Item(9) & "")
                YarnType.RATE = Val(HelpDT.Rows(0).Item(10))
                YarnType.REORDERQTY = Val(HelpDT.Rows(0).Item(11))
                YarnType.UOM_ID = Val(HelpDT.Rows(0).Item(12))
                YarnType.UOMDesc = Trim(HelpDT.Rows(0).Item(13))
            Else
                YarnType.Ret = False
            End If

        Catch ex As Exception
            ' Any failure, including a HelpDT that is Nothing, shows the full exception text and
            ' returns Ret = False.
            YarnType.Ret = False
            MsgBox(ex.ToString)

        End Try

        Return YarnType
    End Function

#End Region
#Region "Yarn With Lot Type Help"
    ''' <summary>
    ''' Works at lot level: the query yields one row per tblYarn_Lot_Master entry joined to its
    ''' yarn. A yarn with three lots therefore appears three times, each row led by its lot id and
    ''' lot number.
    ''' </summary>
    Public Function Yarn_LotMaster_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCondition As String = "") As Yarn_Type

        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}

        StrColName(0) = "Lot_Id"
        StrColName(1) = "Lot_No"
        StrColName(2) = "YARN_ID"
        StrColName(3) = "YARN_CODE"
        StrColName(4) = "YARN_TYPE_ID"
        StrColName(5) = "YARN_TYPE"
        StrColName(6) = "COMPOSITION_ID"
        StrColName(7) = "CONTENT"
        StrColName(8) = "YARN_COUNT_ID"
        StrColName(9) = "YARN_COUNT_DESCRIPTION"
        ' This entry is an SQL expression rather than a plain column name. It makes stock the lot
        ' balance, so 500 in and 120 out gives 380.
        StrColName(10) = "(YLM.Lot_In_Qty-YLM.Lot_Out_Qty) as STOCK_QTY"
        StrColName(11) = "SOURCE"
        StrColName(12) = "RATE"
        StrColName(13) = "REORDERQTY"
        StrColName(14) = "UOM_ID"
        StrColName(15) = "UOMCode"

        StrColCap(0) = ""
        StrColCap(1) = "Lot No"
        StrColCap(2) = ""
        StrColCap(3) = "YARN CODE"
        StrColCap(4) = ""
        StrColCap(5) = "YARN TYPE"
        StrColCap(6) = ""
        StrColCap(7) = "COMPOSITION"
        StrColCap(8) = ""
        StrColCap(9) = "YARN COUNT"
        StrColCap(10) = "STOCK QTY"
        StrColCap(11) = "SOURCE"
        StrColCap(12) = "RATE"
        StrColCap(13) = "REORDERQTY"
        StrColCap(14) = ""
        StrColCap(15) = "UOM"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 80
        StrColWidth(4) = 0
        StrColWidth(5) = 120
        StrColWidth(6) = 0
        StrColWidth(7) = 180
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        StrColWidth(11) = 60
        StrColWidth(12) = 80
        StrColWidth(13) = 80
        StrColWidth(14) = 0
        StrColWidth(15) = 80

        ' Y.YARN_ID = YLM.YARNID ties each lot to its yarn. Lots without a matching yarn or lookup
        ' row are dropped, and StrCondition must again begin with a connector.
        HelpQry = " Select YLM.Lot_Id,YLM.Lot_No,Y.YARN_ID,Y.YARN_CODE, YT.YARN_TYPE_ID as YarnTypeId,Yarn_Type,Y.COMPOSITION_ID as ContentId,CO.CONTENT , YC.YARN_COUNT_ID as CountId, YARN_COUNT_DESCRIPTION, (YLM.Lot_In_Qty-YLM.Lot_Out_Qty) as STOCK_QTY,SOURCE,RATE,REORDERQTY,UOM_ID, UOM.UOMCode From tblYarn_Lot_Master as YLM,YARN_MST AS Y,tblContentMst AS CO,tblUOMMst AS UOM,tblYARNCOUNTMST AS YC,tblYARNTYPEMST AS YT  Where(1 = 1 And Y.YARN_ID=YLM.YARNID And CO.CONTENTID = Y.COMPOSITION_ID And Y.YARN_COUNT_ID = YC.YARN_COUNT_ID)  AND Y.YARN_TYPE_ID = YT.YARN_TYPE_ID AND UOM.UOMID = Y.UOM_ID " & StrCondition

        ' DESC applies only to Lot_Id, so yarns run in ascending order with each yarn's highest
        ' lot id first. For example, yarn 4 with lots 9 and 7 comes before yarn 5 with lot 8.
        HelpQry = HelpQry & " Order by Y.YARN_ID,YLM.Lot_Id DESC"

        Dim objHelp As New frmHelp
        Dim YarnType As Yarn_Type

        If objHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                YarnType.Ret = True
                ' Every index sits two places later than in Yarn_Help because Lot_Id and Lot_No
                ' lead the SELECT. Index 10 is the lot balance, not Y.STOCK_QTY.
                YarnType.LOT_ID = Val(HelpDT.Rows(0).Item(0))
                YarnType.LOT_NO = Trim(HelpDT.Rows(0).Item(1))
                YarnType.YARN_ID = Val(HelpDT.Rows(0).Item(2))
                YarnType.YARN_CODE = Trim(HelpDT.Rows(0).Item(3))
                YarnType.YARN_TYPE_ID = Val(HelpDT.Rows(0).Item(4))
                YarnType.YARN_TYPE = Trim(HelpDT.Rows(0).Item(5))
                YarnType.COMPOSITION_ID = Val(HelpDT.Rows(0).Item(6))
                YarnType.Content = Trim(HelpDT.Rows(0).Item(7))
                YarnType.YARN_COUNT_ID = Val(HelpDT.Rows(0).Item(8))
                YarnType.YARN_COUNT_DESCRIPTION = Trim(HelpDT.Rows(0).Item(9))
                YarnType.STOCK_QTY = Val(HelpDT.Rows(0).Item(10))
                YarnType.SOURCE = Trim(HelpDT.Rows(0).Item(11) & "")
                YarnType.RATE = Val(HelpDT.Rows(0).Item(12))
                YarnType.REORDERQTY = Val(HelpDT.Rows(0).Item(13))
                YarnType.UOM_ID = Val(HelpDT.Rows(0).Item(14))
                YarnType.UOMDesc = Trim(HelpDT.Rows(0).Item(15))
            Else
                YarnType.Ret = False
            End If

        Catch ex As Exception
            YarnType.Ret = False
            MsgBox(ex.ToString)

        End Try

        Return YarnType
    End Function
#End Region
#Region "Yarn with lot help"
    ''' <summary>
    ''' Lists lots with their receipt and return detail ids. There is no condition parameter, so
    ''' every lot row the query yields is offered.
    ''' </summary>
    Public Function YarnLot_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As YarnLot_Type

        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "Lot_Id"
        StrColName(1) = "Lot_No"
        StrColName(2) = "Lot_Type"
        StrColName(3) = "Lot_In_Qty"
        StrColName(4) = "Lot_Out_Qty"
        StrColName(5) = "Yarn_ReturnReceipt_Detail_Id"
        StrColName(6) = "Yarn_Gr_Detail_Id"
        StrColName(7) = "YarnId"
        StrColCap(0) = "Lot Id"
        StrColCap(1) = "Lot no"
        StrColCap(2) = "Type"
        StrColCap(3) = "In Qty"
        StrColCap(4) = "Out Qty"
        StrColCap(5) = "Receipt DetailId"
        StrColCap(6) = ""
        StrColCap(7) = ""

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0

        ' *= is the legacy SQL Server left outer join. Each lot is kept even when it has no
        ' receipt or knit-return detail row, and those detail columns then come back null.
        HelpQry = " Select tblYarn_Lot_Master.Lot_Id,tblYarn_Lot_Master.Lot_No,tblYarn_Lot_Master.Lot_Type,tblYarn_Lot_Master.Lot_In_Qty,tblYarn_Lot_Master.Lot_Out_Qty,tblYarnKnitReturnReceiptDtl.Yarn_ReturnReceipt_Detail_Id,tblYarnReceiptDtl.Yarn_Gr_Detail_Id,tblYarnReceiptDtl.YarnId From tblYarn_Lot_Master,tblYarnKnitReturnReceiptDtl,tblYarnPurchaseReturnDtl,tblYarnReceiptDtl Where 1=1  And tblYarn_Lot_Master.Yarn_Gr_Detail_Id *= tblYarnReceiptDtl.Yarn_Gr_Detail_Id  and tblYarn_Lot_Master.Yarn_ReturnReceipt_Detail_Id *= tblYarnKnitReturnReceiptDtl.Yarn_ReturnReceipt_Detail_Id"
        Dim objHelp As New frmHelp
        Dim YarnLotType As YarnLot_Type

        If objHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                YarnLotType.Ret = True
                YarnLotType.Lot_Id = Val(HelpDT.Rows(0).Item(0))
                YarnLotType.Lot_No = Trim(HelpDT.Rows(0).Item(1))
                YarnLotType.Lot_Type = Trim(HelpDT.Rows(0).Item(2))
                YarnLotType.Lot_In_Qty = Val(HelpDT.Rows(0).Item(3))
                YarnLotType.Lot_Out_Qty = Val(HelpDT.Rows(0).Item(4))
                ' Appending "" turns nulls from the outer joins into empty text, which Val reads
                ' as 0. A lot with no return detail therefore reports an id of 0.
                YarnLotType.Yarn_ReturnReceipt_Detail_Id = Val(HelpDT.Rows(0).Item(5) & "")
                YarnLotType.Yarn_Gr_Detail_Id = Val(HelpDT.Rows(0).Item(6) & "")
                YarnLotType.YarnId = Val(HelpDT.Rows(0).Item(7) & "")
            Else
                YarnLotType.Ret = False
            End If

        Catch ex As Exception
            YarnLotType.Ret = False
            MsgBox(ex.ToString)

        End Try

        Return YarnLotType
    End Function
   
    ''' <summary>
    ''' Lists knitting lots from a single table with no join or filter. Each row carries the total
    ''' quantity taken in and the available balance.
    ''' </summary>
    Public Function KnitLot_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As KnittLot_Type

        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "Knit_Lot_Id"
        StrColName(1) = "Knit_Lot_No"
        StrColName(2) = "Knit_Lot_Type"
        StrColName(3) = "Knit_Lot_In_Qty"
        StrColName(4) = "Knit_Lot_Out_Qty"

        StrColCap(0) = "Lot Id"
        StrColCap(1) = "Lot No"
        StrColCap(2) = "Type"
        StrColCap(3) = "Total Qty"
        StrColCap(4) = "Available Qty"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100

        ' The query aliases differ from the StrColName entries, but values are read back by
        ' position, so the aliases do not change the mapping. Available quantity is In minus Out,
        ' so 200 in and 50 out gives 150.
        HelpQry = " Select tblKniting_Lot_Master.Knit_Lot_Id,tblKniting_Lot_Master.Knit_Lot_No,tblKniting_Lot_Master.Knit_Lot_Type,tblKniting_Lot_Master.Knit_Lot_In_Qty as KnittLotTotalQty,(tblKniting_Lot_Master.Knit_Lot_In_Qty - tblKniting_Lot_Master.Knit_Lot_Out_Qty ) as KnittLotAvailableQty From tblKniting_Lot_Master"
        Dim objHelp As New frmHelp
        Dim KnittLotType As KnittLot_Type

        If objHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                KnittLotType.Ret = True
                KnittLotType.Knit_Lot_Id = Val(HelpDT.Rows(0).Item(0))
                KnittLotType.Knit_Lot_No = Trim(HelpDT.Rows(0).Item(1))
                KnittLotType.Knit_Lot_Type = Trim(HelpDT.Rows(0).Item(2))
                ' Total is the raw In quantity and Available is the computed difference, matching
                ' the captions "Total Qty" and "Available Qty" set above.
                KnittLotType.Knit_Lot_Total_Qty = Val(HelpDT.Rows(0).Item(3))
                KnittLotType.Knit_Lot_Available_Qty = Val(HelpDT.Rows(0).Item(4))
            Else
                KnittLotType.Ret = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        Return KnittLotType
    End Function
    ''' <summary>
    ''' Same knitting lot list with the owning company added. The inner join on Company_Id leaves
    ''' out lots whose company id has no COMPANY_MST row.
    ''' </summary>
    Public Function KnittLot_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As KnittLot_Type

        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "Knit_Lot_Id"
        StrColName(1) = "Knit_Lot_No"
        StrColName(2) = "Knit_Lot_Type"
        StrColName(3) = "Knit_Lot_In_Qty"
        StrColName(4) = "Knit_Lot_Out_Qty"
        StrColName(5) = "COMPANY_ID"
        StrColName(6) = "COMPANY_NAME"

        StrColCap(0) = "Lot Id"
        StrColCap(1) = "Lot No"
        StrColCap(2) = "Type"
        StrColCap(3) = "Total Qty"
        StrColCap(4) = "Available Qty"
        StrColCap(5) = "Company Id"
        StrColCap(6) = "Company"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100

        ' The company id and name follow the two quantity expressions, so they land at positions 5
        ' and 6 of each returned row.
        HelpQry = " Select tblKniting_Lot_Master.Knit_Lot_Id,tblKniting_Lot_Master.Knit_Lot_No,tblKniting_Lot_Master.Knit_Lot_Type,tblKniting_Lot_Master.Knit_Lot_In_Qty as KnittLotTotalQty,(tblKniting_Lot_Master.Knit_Lot_In_Qty - tblKniting_Lot_Master.Knit_Lot_Out_Qty ) as KnittLotAvailableQty,COMPANY_MST.COMPANY_ID,COMPANY_MST.COMPANY_NAME From tblKniting_Lot_Master,COMPANY_MST Where 1=1  And COMPANY_MST.COMPANY_ID = tblKniting_Lot_Master.Company_Id"

        Dim objHelp As New frmHelp
        Dim KnittLotType As KnittLot_Type

        If objHelp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            objHelp.ShowDialog()
        End If
        objHelp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                KnittLotType.Ret = True
                KnittLotType.Knit_Lot_Id = Val(HelpDT.Rows(0).Item(0))
                KnittLotType.Knit_Lot_No = Trim(HelpDT.Rows(0).Item(1))
                KnittLotType.Knit_Lot_Type = Trim(HelpDT.Rows(0).Item(2))
                KnittLotType.Knit_Lot_Total_Qty = Val(HelpDT.Rows(0).Item(3))
                KnittLotType.Knit_Lot_Available_Qty = Val(HelpDT.Rows(0).Item(4))
                ' Val reads the company id from position 5, and Trim reads the name from position
                ' 6 without a null guard. A missing name therefore ends in the Catch below.
                KnittLotType.COMPANY_ID = Val(HelpDT.Rows(0).Item(5))
                KnittLotType.COMPANY_NAME = Trim(HelpDT.Rows(0).Item(6))
            Else
                KnittLotType.Ret = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

        Return KnittLotType
    End Function
#End Region
End Class
End Namespace
