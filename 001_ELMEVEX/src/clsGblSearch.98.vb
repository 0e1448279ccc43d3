' Each function here opens a lookup dialog over one SQL query and returns the chosen record as a
' typed result. The functions all follow the same order. First they fill the class-level arrays
' StrColName, StrColCap and StrColWidth, where index i in each array describes the same column,
' and they set HelpQry. Then they create frmHelp, show it only when PopulateControls returns True,
' dispose it, and map the first row of HelpDT into the result, setting Ret to True when a row
' exists. The caller's condition text is pasted straight into the WHERE clause, so it must be
' empty or begin with "And".
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch


    Public Function FinishFabricReProcess_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As FinishFabricReProcess_Type
        ' An upper bound of 12 gives 13 slots, and only indices 0 to 11 are filled, so the last
        ' slot of each array stays Nothing.
        StrColName = New Object(12) {}
        StrColCap = New Object(12) {}
        StrColWidth = New Object(12) {}
        ' These names match the column aliases in HelpQry below, in the same order that the result
        ' mapping reads them by index.
        StrColName(0) = "FinFabric_ReProcess_Id"
        StrColName(1) = "FinFabric_ReProcess_No"
        StrColName(2) = "FinFabric_ReProcess_Date"
        StrColName(3) = "FinFabric_ReProcess_DelDate"
        StrColName(4) = "AttnPerson"
        StrColName(5) = "Remarks"
        StrColName(6) = "ReasonForReprocess"
        StrColName(7) = "DP_WorkOrder_Id"
        StrColName(8) = "DP_WorkOrder_No"
        StrColName(9) = "DP_WorkOrder_Date"
        StrColName(10) = "DP_WorkOrder_DelDate"
        StrColName(11) = "RefNo"
        StrColCap(0) = "ReProcessId"
        StrColCap(1) = "ReProcess No"
        StrColCap(2) = "Date"
        StrColCap(3) = "DelDate"
        StrColCap(4) = "AttnPerson"
        StrColCap(5) = "Remark"
        StrColCap(6) = "Reason"
        StrColCap(7) = "WoId"
        StrColCap(8) = "WoNo"
        StrColCap(9) = "WoDate"
        StrColCap(10) = "Del Date"
        StrColCap(11) = "Ref No"
        ' A width of 0 is given to the Id and free-text columns, which are still returned and
        ' copied into the result; nonzero widths go to the numbers and dates.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 80


        ' Date style 103 turns each date into dd/mm/yyyy text, so those values come back as
        ' strings. DP_WorkOrder_DelDate is the one date left unconverted. The comma join with the
        ' equality test in WHERE acts as an inner join, so a reprocess row without a matching work
        ' order is not listed. Descending Id order puts the newest reprocess first.
        HelpQry = " Select tblFinFabricReProcessHdr.FinFabric_ReProcess_Id," & _
                "tblFinFabricReProcessHdr.FinFabric_ReProcess_No," & _
                "Convert(Varchar(10),tblFinFabricReProcessHdr.FinFabric_ReProcess_Date,103) as FinFabric_ReProcess_Date," & _
                " Convert(Varchar(10),tblFinFabricReProcessHdr.FinFabric_ReProcess_DelDate,103) as FinFabric_ReProcess_DelDate," & _
                "tblFinFabricReProcessHdr.AttnPerson,tblFinFabricReProcessHdr.Remarks," & _
                "tblFinFabricReProcessHdr.ReasonForReprocess,tblDyeWorkOrderHdr.DP_WorkOrder_Id," & _
                " tblDyeWorkOrderHdr.DP_WorkOrder_No,Convert(Varchar(10),tblDyeWorkOrderHdr.DP_WorkOrder_Date,103) as DP_WorkOrder_Date ,tblDyeWorkOrderHdr.DP_WorkOrder_DelDate," & _
                "tblDyeWorkOrderHdr.RefNo " & _
                "From tblFinFabricReProcessHdr,tblDyeWorkOrderHdr Where 1=1  And " & _
                "tblDyeWorkOrderHdr.DP_WorkOrder_Id = tblFinFabricReProcessHdr.DP_WorkOrder_Id " & _
                 StrCond & "  Order By tblFinFabricReProcessHdr.FinFabric_ReProcess_Id Desc "

        Dim BBox As New frmHelp
        ' When PopulateControls returns False the dialog is never shown, but HelpDT is still read
        ' below in whatever state it holds.
        If BBox.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Dim Ret As FinishFabricReProcess_Type

        Try
            ' Only row 0 of HelpDT is used, and its item indices follow the SELECT column order.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' Val reads leading numeric text and gives 0 when none is found. For example, "57"
                ' gives 57 and "R-12" gives 0.
                Ret.FinFabric_ReProcess_Id = Val(HelpDT.Rows(0).Item(0))

                Ret.FinFabric_ReProcess_No = Val(HelpDT.Rows(0).Item(1))
                ' Trim without ToString relies on the value converting to String. A null here
                ' fails that conversion and ends in the Catch, whereas the fields read with
                ' ToString turn a null into an empty string.
                Ret.FinFabric_ReProcess_Date = Trim(HelpDT.Rows(0).Item(2))
                Ret.FinFabric_ReProcess_DelDate = Trim(HelpDT.Rows(0).Item(3))
                Ret.AttnPerson = Trim(HelpDT.Rows(0).Item(4).ToString)
                Ret.Remarks = Trim(HelpDT.Rows(0).Item(5).ToString)
                Ret.ReasonForReprocess = Trim(HelpDT.Rows(0).Item(6).ToString)
                Ret.DP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(7))
                Ret.DP_WorkOrder_No = Val(HelpDT.Rows(0).Item(8))
                Ret.DP_WorkOrder_Date = Trim(HelpDT.Rows(0).Item(9))
                ' This date was not converted in the query, so Trim renders the datetime in the
                ' current culture's format rather than as dd/mm/yyyy.
                Ret.DP_WorkOrder_DelDate = Trim(HelpDT.Rows(0).Item(10))
                Ret.RefNo = Trim(HelpDT.Rows(0).Item(11).ToString)

            Else
                Ret.Ret = False
            End If
        Catch ex As Exception
            ' Any failure during mapping marks the lookup as unsuccessful and shows the full
            ' exception text to the user.
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    Public Function BASICTEMPLATE_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As BASICTEMPLATE_TYPE
        ' Bound 6 gives seven slots for the six columns listed.
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        StrColName(0) = "Basic_Trim_Template_id"
        StrColName(1) = "TemplateName"
        StrColName(2) = "BuyerId"
        StrColName(3) = "Buyer"
        StrColName(4) = "DeptId"
        StrColName(5) = "Division"
        StrColCap(0) = "TemplateId"
        StrColCap(1) = "TemplateName"
        StrColCap(2) = "BuyerId"
        StrColCap(3) = "Buyer"
        StrColCap(4) = "DeptId"
        ' The Division column from TblDivMst is captioned as Department, and it maps to the
        ' Department field of the result.
        StrColCap(5) = "Department"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 150
        StrColWidth(4) = 0
        StrColWidth(5) = 150
        ' Both joins are inner, so a template whose BuyerId or DeptId has no match in the buyer or
        ' division master is not listed.
        HelpQry = " select Basic_Trim_Template_id,TemplateName,B.BuyerId,B.Buyer,T.DeptId ,D.Division  " & _
                    "From tblBasicTrim_Template T,  TblBuyerMst B,TblDivMst D Where T.BuyerId=B.BuyerId and T.DeptId=D.DivId " & _
                     StrCond & " Order By Basic_Trim_Template_id Desc"
        Dim BBox As New frmHelp
        If BBox.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Dim Ret As BASICTEMPLATE_TYPE
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.TemplateId = Val(HelpDT.Rows(0).Item(0))
                ' TemplateName, Buyer and Division are converted without ToString, so a null in
                ' any of them raises into the Catch.
                Ret.TemplateName = Trim(HelpDT.Rows(0).Item(1))
                Ret.BuyerId = Val(HelpDT.Rows(0).Item(2))
                Ret.Buyer = Trim(HelpDT.Rows(0).Item(3))
                Ret.DeptId = Val(HelpDT.Rows(0).Item(4))
                Ret.Department = Trim(HelpDT.Rows(0).Item(5))
            Else

                Ret.Ret = False
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    Function SizeMaster(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal StrHelpCap As String = "", Optional ByVal FirstColumn As Long = 0) As Size_Type
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        StrColName(0) = "SizeId"
        StrColName(1) = "Sizes"
        StrColCap(0) = "SizeId"
        StrColCap(1) = "Size Code"
        StrColWidth(0) = 0
        StrColWidth(1) = 400
        ' The "Where 1=1" lets the optional condition be appended as an "And ..." clause without
        ' checking whether a WHERE already exists.
        HelpQry = " Select SizeId,Sizes from   tblSizeMst Where 1=1 "
        ' A blank or whitespace-only condition is skipped, so the query then lists every size,
        ' newest Id first.
        If Len(Trim(StrCond)) <> 0 Then
            HelpQry = HelpQry & StrCond
        End If
        HelpQry = HelpQry & " Order by SizeId Desc"
        Dim Ret As Size_Type
        Dim CurColumn As Long
        CurColumn = FirstColumn
        If Len(StrHelpCap) = 0 Then
            StrHelpCap = "Sise(Master)"
        End If
        Dim BBox As New frmHelp
        ' The caption passed here is always "Size Help"; StrHelpCap and FirstColumn are not handed
        ' to the dialog.
        If BBox.PopulateControls(1, "Size Help", 1, Trim(strDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Try
            ' There is no Else branch, so an empty HelpDT returns Ret with no fields assigned.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.SizeId = Val(HelpDT.Rows(0).Item(0))
                Ret.SizeCode = Trim(HelpDT.Rows(0).Item(1))
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' Allocation data is returned in a GRNO_TYPE. Its KP_Receipt_Id, KP_Receipt_No and
    ''' KP_Receipt_Date fields carry the allocation Id, number and date, so callers must read those
    ''' fields.
    ''' </summary>
    Public Function AllocationNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As GRNO_TYPE
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "Yarn_Lot_Allocation_Id"
        StrColName(1) = "Yarn_Lot_Allocation_No"
        StrColName(2) = "Yarn_Lot_Allocation_Date"
        StrColName(3) = "KP_WorkOrder_Id"
        StrColName(4) = "KP_WorkOrder_No"
        StrColName(5) = "Yarn_Allow_Percent"
        StrColName(6) = "Remarks"

        StrColCap(0) = "Allocation Id"
        StrColCap(1) = "Allocation No"
        StrColCap(2) = "Allocation Date"
        StrColCap(3) = "KP WorkOrderId"
        StrColCap(4) = "KP WorkOrderNo"
        StrColCap(5) = "Yarn Allow Issue"
        StrColCap(6) = "Remarks"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100

        ' The join to tblKnitWorkOrderHdr supplies the work order number and drops any allocation
        ' whose work order row is missing.
        HelpQry = " select YAH.Yarn_Lot_Allocation_Id,YAH.Yarn_Lot_Allocation_No,Convert(varchar(10),Yarn_Lot_Allocation_Date,103) as Yarn_Lot_Allocation_Date, " & _
                    " KWH.KP_WorkOrder_Id,KWH.KP_WorkOrder_No,YAH.Yarn_Allow_Percent,YAH.Remarks from tblKnitWorkOrderHdr as KWH,tblYarnLotAllocationHdr as YAH " & _
                    "  Where  KWH.KP_WorkOrder_Id=YAH.KP_WorkOrder_Id " & StrCond & " Order By YAH.Yarn_Lot_Allocation_Id Desc"

        Dim BBox As New frmHelp
        If BBox.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Dim Ret As GRNO_TYPE
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.KP_Receipt_Id = Val(HelpDT.Rows(0).Item(0))
                Ret.KP_Receipt_No = Val(HelpDT.Rows(0).Item(1))
                Ret.KP_Receipt_Date = Trim(HelpDT.Rows(0).Item(2))
                Ret.KP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(3))
                Ret.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(4))
                ' ToString before Val makes a null percentage become 0 instead of failing. A value
                ' of "2.5" gives 2.5.
                Ret.YarnAllow_Percent = Val(HelpDT.Rows(0).Item(5).ToString)
                Ret.Remarks = Trim(HelpDT.Rows(0).Item(6).ToString)

            Else
                Ret.Ret = False

            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    ''' <summary>
    ''' The result uses the same receipt-named fields as AllocationNO_HELP, and the IPono value goes
    ''' into KP_WorkOrder_No.
    ''' </summary>
    Public Function PipeLine_AllocationNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As GRNO_TYPE
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        StrColName(0) = "Yarn_Pipe_Allocation_Id"
        StrColName(1) = "Yarn_Pipe_Allocation_No"
        StrColName(2) = "Yarn_Pipe_Allocation_Date"
        StrColName(3) = "IPono"
        StrColName(4) = "Remarks"

        StrColCap(0) = "Allocation Id"
        StrColCap(1) = "Allocation No"
        StrColCap(2) = "Allocation Date"
        StrColCap(3) = "Ipono"
        StrColCap(4) = "Remarks"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 100

        ' Only the pipeline allocation header is queried, so no join filters rows out, and "Where
        ' 1=1" anchors the caller's condition.
        HelpQry = " select YAH.Yarn_Pipe_Allocation_Id,YAH.Yarn_Pipe_Allocation_No,Convert(varchar(10),Yarn_Pipe_Allocation_Date,103) as Yarn_Pipe_Allocation_Date, " & _
                    " YAH.Ipono,YAH.Remarks from tblYarnPipeLineAllocationHdr as YAH " & _
                    "  Where  1=1 " & StrCond & " Order By YAH.Yarn_Pipe_Allocation_Id Desc "

        Dim BBox As New frmHelp
        If BBox.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Dim Ret As GRNO_TYPE
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.KP_Receipt_Id = Val(HelpDT.Rows(0).Item(0))
                Ret.KP_Receipt_No = Val(HelpDT.Rows(0).Item(1))
                Ret.KP_Receipt_Date = Trim(HelpDT.Rows(0).Item(2))
                ' IPono passes through Val, so only its leading numeric part is kept. For example,
                ' "45/A" gives 45, and text starting with a letter gives 0.
                Ret.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(3))
                Ret.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(3))
                Ret.Remarks = Trim(HelpDT.Rows(0).Item(4).ToString)

            Else
                Ret.Ret = False

            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    Function Yarn_Regular_IssueNoHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As Yarn_IssueNoType
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}
        StrColName(0) = "Yarn_Order_Issue_Id"
        StrColName(1) = "Yarn_Order_Issue_No"
        StrColName(2) = "Yarn_Order_Issue_Date"
        StrColName(3) = "Factoryid"
        StrColName(4) = "Factory"
        StrColName(5) = "Receiver_Name"

        StrColCap(0) = "Issue ID"
        StrColCap(1) = "Issue No"
        StrColCap(2) = "Issue Date"
        StrColCap(3) = "Factoryid"
        StrColCap(4) = "Factory"
        StrColCap(5) = "Receiver Name"


        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 80


        ' Joining the header to its detail lines yields one row per line, and Distinct collapses
        ' these back to one row per issue. The factory name comes from tblGenMst, matched on
        ' Factory_Id equals AccId.
        HelpQry = " select Distinct YH.Yarn_Order_Issue_Id,YH.Yarn_Order_Issue_No,Convert(varchar(10),YH.Yarn_Order_Issue_Date,103) as Yarn_Order_Issue_Date,AccId as Factoryid, " & _
                  "  AccName as Factory,YH.Receiver_Name From tblOrderYarnIssueHdr as YH,tblOrderYarnIssueDtl as YD, " & _
                  " tblGenMst G where YH.Yarn_Order_Issue_Id=YD.Yarn_Order_Issue_Id And  YH.Factory_Id=G.AccId " & StrCond & " Order by YH.Yarn_Order_Issue_No Desc"

        Dim Ret As Yarn_IssueNoType
        Dim BBox As New frmHelp
        ' The caption is always "Issue No Help", since this function takes no help-name argument.
        If BBox.PopulateControls(1, "Issue No Help", 1, Trim(StrDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.Yarn_Issue_Id = Val(HelpDT.Rows(0).Item(0))
                Ret.Yarn_IssueNo = Val(HelpDT.Rows(0).Item(1))
                Ret.Yarn_Issue_Date = Trim(HelpDT.Rows(0).Item(2))
                Ret.Factory_Id = Val(HelpDT.Rows(0).Item(3))
                Ret.Factory = Trim(HelpDT.Rows(0).Item(4))
                ' Receiver_Name alone goes through ToString, so a null there becomes an empty
                ' string, while a null factory name raises into the Catch.
                Ret.Receiver_Name = Trim(HelpDT.Rows(0).Item(5).ToString)

            Else
                Ret.Ret = False
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' IntDefCol is passed on as the first PopulateControls argument, where the other functions
    ''' pass 1.
    ''' </summary>
    Function ColorTemplateHelp(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 1) As ColorCode
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        Dim StrTemp As String = ""
        StrColName(0) = "ColorId"
        StrColName(1) = "ColorCode"
        StrColName(2) = "ColorDesc"
        StrColCap(0) = "Color Id"
        StrColCap(1) = "Color Code"
        StrColCap(2) = "Color Description"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 200
        ' There is no Distinct, so a color that appears in several template detail rows is listed
        ' once per row unless strCond narrows the rows.
        HelpQry = " select C.ColorId,ColorCode,ColorDesc from TblColorMst C,tblColor_Template_Detail T " & _
                    "Where C.ColorId=T.ColorId " & strCond & " Order By C.ColorId Desc"
        Dim BBox As New frmHelp
        If BBox.PopulateControls(IntDefCol, "Color Master", 1, Trim(strDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Dim Ret As ColorCode
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' Columns are read by name, so the mapping depends on the aliases ColorId,
                ' ColorCode and ColorDesc in HelpQry rather than on their position. CInt(Val(...))
                ' turns "12" into 12.
                Ret.ColorId = CInt(Val(HelpDT.Rows(0).Item("ColorId")))
                Ret.ColorCode = Trim(HelpDT.Rows(0).Item("ColorCode"))
                Ret.ColorDesc = Trim(HelpDT.Rows(0).Item("ColorDesc"))
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function


    ''' <summary>
    ''' StrCond and StrHelpCap are required here, unlike in the other functions. An empty StrHelpCap
    ''' falls back to "Size(Master)", and that caption together with FirstColumn is passed to the
    ''' dialog.
    ''' </summary>
    Function SizeTemplateHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 1, Optional ByVal ColName As String = " Sizes ") As SizeType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        StrColName(0) = "SizeId"
        StrColName(1) = "Sizes"
        StrColName(2) = "Sizes"
        StrColCap(0) = "SizeId"
        ' ColName becomes the caption of the visible size column; its default value has spaces on
        ' either side.
        StrColCap(1) = ColName
        StrColCap(2) = ColName
        StrColWidth(0) = 0
        StrColWidth(1) = 220
        StrColWidth(2) = 220


        ' The inner join to tblSize_Template_Detail limits the list to sizes used in a template,
        ' and a size appearing in several detail rows is repeated.
        HelpQry = "Select S.SizeId,Sizes from tblSizeMst S,tblSize_Template_Detail T Where 1=1 And S.SizeId=T.SizeId "

        If Len(Trim(StrCond)) <> 0 Then
            HelpQry = HelpQry & StrCond
        End If
        HelpQry = HelpQry & " Order by S.SizeId Desc"
        Dim Ret As SizeType
        Dim CurColumn As Long
        CurColumn = FirstColumn
        If Len(StrHelpCap) = 0 Then
            StrHelpCap = "Size(Master)"
        End If
        Dim BBox As New frmHelp
        If BBox.PopulateControls(FirstColumn, StrHelpCap, 1, Trim(strDefText), True) = True Then
            BBox.ShowDialog()
        End If
        BBox.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                ' Item 1 is the Sizes text and item 0 is the Id, converted to Integer through Val,
                ' so "8" gives 8.
                Ret.Sizes = Trim(HelpDT.Rows(0).Item(1))
                Ret.SizeId = CInt(Val(HelpDT.Rows(0).Item(0)))
            End If
        Catch ex As Exception
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
End Class
End Namespace
