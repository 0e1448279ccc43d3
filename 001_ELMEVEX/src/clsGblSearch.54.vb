' Each public function here runs one lookup dialog and returns the row the user picked. It fills
' the class-level column arrays StrColName, StrColCap and StrColWidth and builds a SQL string in
' HelpQry. It then opens a frmHelp dialog and, after disposing it, copies the first row of HelpDT
' into a structure whose Ret field marks success. The arrays and HelpQry must be set before
' PopulateControls is called, because the dialog is built from them. Condition strings from
' callers are pasted into the SQL text as they are, so each must start with a space and its own
' "And".
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns the distinct item types of active or inactive trims that are tied to an order
    ''' through its trim specification, limited further by StrCond.
    ''' </summary>
    Public Function OrderItemType(ByVal StrCond As String, ByVal strDefText As String, Optional ByVal blnActive As Boolean = True) As ItemType
        Dim StrDispCol As String
        Dim strActive As String
        ' The three arrays are index-aligned and have upper bound 1, so they describe two columns;
        ' slot i of each array describes the same column.
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}
        StrColName(0) = "Ids"
        StrColName(1) = "Trims"
        StrColCap(0) = "Type Id"
        StrColCap(1) = "Trim Type"
        ' A width of 0 hides the Ids column in the grid, but it is still selected and read back
        ' below.
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        StrDispCol = "Trim Type"
        ' Only one Active state is matched, either 'Y' or 'N'; no argument lets both through.
        If blnActive = True Then
            strActive = "Y"
        Else
            strActive = "N"
        End If
        ' StrCond follows the Active test directly, so it must begin with " And"; for example, "
        ' And O.OrderId=5" gives "...M.Active='Y' And O.OrderId=5 Order By T.ItemType".
        HelpQry = " Select Distinct T.TypeId as Ids, T.ItemType as Trims From  tblTrimMst M, tblTypeMst T, tblOrderDtl O, tblTrimSpec S " & _
                                " Where M.TrimId = S.TrimId And O.OrderId = S.OrderId And  T.TypeId = M.TypeId and M.Active='" & Trim(strActive) & "'" & StrCond & " Order By T.ItemType "

        Dim FRMHLP As New frmHelp
        ' The dialog is shown only when PopulateControls returns True; otherwise HelpDT is read
        ' without any user choice.
        If FRMHLP.PopulateControls(1, StrDispCol, 1, Trim(strDefText), True) = True Then FRMHLP.ShowDialog()
        ' The form is disposed before the result is read, so the selection has to come from HelpDT
        ' rather than from the form.
        FRMHLP.Dispose()
        Try
            ' An empty HelpDT means nothing was picked; this function then leaves Ret unassigned
            ' instead of setting it to False.
            If HelpDT.Rows.Count <> 0 Then
                OrderItemType.Ret = True
                ' Val turns the id into a number, and a value that is not numeric becomes 0.
                OrderItemType.TypeId = Val(HelpDT.Rows(0).Item("Ids"))
                OrderItemType.ah = Trim(HelpDT.Rows(0).Item("Trims"))
            End If
        Catch ex As Exception
            ' Any failure while reading the row, such as a missing column, sets Ret to False and
            ' shows the full exception text.
            OrderItemType.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    Public Function ContentMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "F", Optional ByVal blnActive As Boolean = True) As ContentType
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}
        StrColName(0) = "ContentId"
        StrColName(1) = "Content"
        StrColCap(0) = "Content Id"
        StrColCap(1) = "Content"
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        Dim StrCond As String
        Dim strActive As String
        If blnActive = True Then
            strActive = "Y"
        Else
            strActive = "N"
        End If
        ' The query's Where clause starts here, so the Active test is the only filter on content
        ' rows.
        StrCond = " Where Active='" & Trim(strActive) & "'"
        If blnWithType = True Then
        End If
        ' Descending order puts the highest ContentId first in the list.
        HelpQry = " Select ContentId, Content From  tblContentMst  " & StrCond & " Order by ContentId Desc "
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(1, "Composition", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ContentMaster.Ret = True
                ' The fields are read by position, so they depend on the SELECT order of ContentId
                ' and then Content.
                ContentMaster.ContentId = Val(HelpDT.Rows(0).Item(0))
                ContentMaster.Content = Trim(HelpDT.Rows(0).Item(1))
            Else
                ' Unlike the other lookups, this one sets Ret to False explicitly when no row
                ' comes back.
                ContentMaster.Ret = False
            End If
        Catch ex As Exception
            ContentMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    Public Function ProcessHelp(Optional ByVal StrDefText As String = "", Optional ByVal strProcessID As String = "", Optional ByVal StrSerCond As String = "") As ProcessType
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}
        StrColName(0) = "ProcessID"
        StrColName(1) = "Process"
        StrColCap(0) = "Process Id"
        StrColCap(1) = "Process"
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        Dim StrCond As String
        ' Process ids 1, 2 and 3 are always left out, whatever the arguments.
        StrCond = " Where ProcessId Not in (1, 2, 3) "
        ' strProcessID is a comma-separated id list placed inside NOT IN; for example, "4,7" adds
        ' " And ProcessId Not in (4,7)". A blank or all-space value adds nothing.
        If Trim(strProcessID) <> "" Then StrCond = StrCond & " And ProcessId Not in (" & Trim(strProcessID) & ")"
        ' StrSerCond comes after the exclusions and must begin with " And" to keep the SQL valid.
        StrCond = StrCond & StrSerCond
        HelpQry = " Select ProcessId, Process From  tblProcessMst  " & StrCond & " Order by ProcessID "
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(1, "Process Help", 1, Trim(StrDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ProcessHelp.Ret = True
                ProcessHelp.ProcessID = Val(HelpDT.Rows(0).Item(0))
                ProcessHelp.Process = Trim(HelpDT.Rows(0).Item(1))
            End If
        Catch ex As Exception
            ProcessHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    Public Function GarmentMaster(Optional ByVal strDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "", Optional ByVal StrCond As String = "") As GarmentType
        ' Upper bound 6 gives seven column slots, in the same order as the SELECT list below.
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "GarmentId"
        StrColName(1) = "Garment"
        StrColName(2) = "T.Type"
        StrColName(3) = "T.TypeName"
        StrColName(4) = "Gender"
        StrColName(5) = "Division"
        StrColName(6) = "DivID"
        StrColCap(0) = "Garment Id"
        StrColCap(1) = "Garment"
        StrColCap(2) = "Type"
        StrColCap(3) = "Garment Type"
        StrColCap(4) = "Gender"
        StrColCap(5) = "Department"
        StrColCap(6) = "DivID"
        StrColWidth(0) = 0
        StrColWidth(1) = 360
        StrColWidth(2) = 0
        StrColWidth(3) = 180
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        ' With blnWithType set, only type 'K' garments are listed, and the type-name column is
        ' hidden while the Garment column widens from 360 to 520.
        If blnWithType = True Then
            StrCond = StrCond & " And T.Type ='K'"
            StrColWidth(3) = 0
            StrColWidth(1) = 520
        End If
        ' strType is appended as a raw SQL fragment, not as a value, so it must be a complete
        ' clause starting with " And" or be empty.
        StrCond = StrCond & strType
        ' Garments are joined to GarmentTypeView on Type and to tblDivMst on DivID, so a garment
        ' with no matching type or division row does not appear.
        HelpQry = " Select GarmentId, Garment,T.Type, T.TypeName,Gender,Division,G.divID  From  tblGarmentMst G, GarmentTypeView T,tblDivMst D " & _
                         "Where  T.Type = G.Type And d.DivID=G.DivID " & StrCond & " Order by GarmentId Desc "
        Dim FRMHLP As New frmHelp
        If FRMHLP.PopulateControls(1, "Garment Master", 1, Trim(strDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GarmentMaster.Ret = True
                GarmentMaster.GarmentId = Val(HelpDT.Rows(0).Item(0))
                GarmentMaster.Garment = Trim(HelpDT.Rows(0).Item(1))
                GarmentMaster.Type = Trim(HelpDT.Rows(0).Item(2))
                GarmentMaster.TypeName = Trim(HelpDT.Rows(0).Item(3))
                GarmentMaster.Gender = Trim(HelpDT.Rows(0).Item(4))
                GarmentMaster.division = Trim(HelpDT.Rows(0).Item(5))
                ' DivId is read from position 6, which is G.divID in the SELECT list.
                GarmentMaster.DivId = Val(HelpDT.Rows(0).Item(6))
            End If
        Catch ex As Exception
            GarmentMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    Public Function YarnITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As YarnItemType
        StrColName = New Object(12) {}
        StrColCap = New Object(12) {}
        StrColWidth = New Object(12) {}
        StrColName(0) = "ItemCode"
        StrColName(1) = "YarnID"
        StrColName(2) = "YarnType"
        StrColName(3) = "YarnTypeID"
        StrColName(4) = "Content"
        StrColName(5) = "ContentID"
        StrColName(6) = "Color"
        StrColName(7) = "YarnName"
        StrColName(8) = "Counts"
        StrColName(9) = "CountId"
        StrColName(10) = "Rate"
        StrColName(11) = "Pattern"

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "YarnID"
        StrColCap(2) = "YarnType"
        StrColCap(3) = "YarnTypeId"
        StrColCap(4) = "Content"
        StrColCap(5) = "ContentID"
        StrColCap(6) = "Color"
        StrColCap(7) = "Description"
        StrColCap(8) = "CntCns"
        StrColCap(9) = "CountId"
        StrColCap(10) = "Rate"
        StrColCap(11) = "Pattern"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 100

        ' This query has no ORDER BY, and strCond is attached straight after the CountID join, so
        ' it must begin with " And".
        HelpQry = " Select ItemCode,YarnID,ItemType,F.TypeId,C.Content,C.ContentId, " & _
                   " F.Color,F.YarnName,Ct.Counts,Ct.CountId,F.Rate from  tblYarnMst F,tblContentMst C,tblTypeMst M,tblCountMst CT  " & _
                   "Where M.TypeID =F.TypeID And C.ContentID = F.ContentID And F.CountId = CT.CountID" & strCond

        Dim FRMHLP As New frmHelp
        ' This lookup passes 0 as the first PopulateControls argument where most others here pass
        ' 1.
        If FRMHLP.PopulateControls(0, "Yarn Master", 1, Trim(strDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                YarnITemCode.Ret = True
                YarnITemCode.ItemCode = Trim(HelpDT.Rows(0).Item(0))
                YarnITemCode.YarnId = Val(HelpDT.Rows(0).Item(1))
                YarnITemCode.YarnType = Trim(HelpDT.Rows(0).Item(2))
                YarnITemCode.YarnTypeID = Val(HelpDT.Rows(0).Item(3))
                YarnITemCode.Content = Trim(HelpDT.Rows(0).Item(4))
                YarnITemCode.ContentId = Val(HelpDT.Rows(0).Item(5))
                ' From here the fields are read by column name instead of position, so they need
                ' the names Counts, CountId, Color, YarnName and Rate to stay in the SELECT.
                YarnITemCode.CntCns = Trim(HelpDT.Rows(0).Item("Counts"))
                YarnITemCode.CountId = Val(HelpDT.Rows(0).Item("CountId"))
                ' Appending "" turns a DBNull Color into an empty string before Trim. A null in
                ' any field without this fails the conversion and ends up in the Catch block with
                ' Ret False.
                YarnITemCode.Color = Trim(HelpDT.Rows(0).Item("Color") & "")
                YarnITemCode.YarnName = Trim(HelpDT.Rows(0).Item("YarnName"))
                YarnITemCode.YarnRate = Trim(HelpDT.Rows(0).Item("Rate"))
            End If
        Catch ex As Exception
            YarnITemCode.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' strType picks the query. "C" reaches fabrics through cost details of orders, "S" reaches
    ''' them through sample headers matched on Style and SeasonId, and any other value reads
    ''' FabricMst alone. blnActive only filters in that last case.
    ''' </summary>
    Public Function FabITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 0, Optional ByVal strType As String = "O") As FabItemType
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}
        StrColName(0) = "ItemCode"
        StrColName(1) = "UserCode"
        StrColName(2) = "FabID"
        StrColName(3) = "ItemType"
        StrColName(4) = "TypeID"
        StrColName(5) = "Content"
        StrColName(6) = "ContentID"
        StrColName(7) = "WeavenID"
        StrColName(8) = "WeavenType"
        StrColName(9) = "Color"
        StrColName(10) = "Counts"
        StrColName(11) = "CountId"
        StrColName(12) = "Width"
        StrColName(13) = "Rate"
        StrColName(14) = "Stock"
        StrColName(15) = "Unit"
        StrColName(16) = "Reference"
        StrColName(17) = "WidthUnit"
        StrColName(18) = "StockQty"
        StrColName(19) = "StockQtyA"
        StrColName(20) = "StockQtyB"

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "User Code"
        StrColCap(2) = "FabID"
        StrColCap(3) = "FabType"
        StrColCap(4) = "FabTypeId"
        StrColCap(5) = "Content"
        StrColCap(6) = "ContentID"
        StrColCap(7) = "WeaveID"
        StrColCap(8) = "WeaveType"
        StrColCap(9) = "Color/Pattern"
        StrColCap(10) = "Counts"
        StrColCap(11) = "CountId"
        StrColCap(12) = "Width"
        StrColCap(13) = "Rate"
        StrColCap(14) = "Stock"
        StrColCap(15) = "Unit"
        StrColCap(16) = "Reference"
        StrColCap(17) = "WidthUnit"
        StrColCap(18) = "StockQty"
        StrColCap(19) = "StockQtyA"
        StrColCap(20) = "StockQtyb"

        StrColWidth(0) = 40
        StrColWidth(1) = 40
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 50
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 40
        StrColWidth(13) = 50
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 100
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        ' strActive is worked out for every call but is used only by the plain FabricMst query.
        Dim strActive As String
        If blnActive = True Then
            strActive = "Y"
        Else
            strActive = "N"
        End If
        If strType = "C" Then
            ' Stock is the sum of six stock columns. For example, OpStock 10, StockQty 5,
            ' StockQtyA 2, StockQtyB 1, OpStockA 0 and OpStockB 3 give Stock 21, StockQty 15,
            ' StockQtyA 2 and StockQtyB 4, which add back up to 21.
            HelpQry = " Select ItemCode, UserCode,F.FabID,ItemType,TypeId,F.Content,ContentId, " & _
                   " WeavenId,WeavenType,F.Color,Counts,CountId,F.Width,F.Rate,(OpStock+StockQty+stockQTyA+stockQtyB+OpStockA+OpStockB) as Stock, " & _
                   " F.Unit,Reference,WidthUnit,OpStock+StockQTy as StockQty,OpStockA+StockQtyA as StockQtyA,OpStockB+StockQtyB as StockQtyB from " & _
                   " tblOrderDtl O,tblCostFabricDtl C,FabricMst F " & _
                    " where C.CostNo=O.CostNo And C.FabID=F.FabID " & strCond

        ElseIf strType = "S" Then
            ' This branch matches orders to sample headers on both Style and SeasonId, and strCond
            ' follows the last join condition with no space added.
            HelpQry = " Select ItemCode, UserCode,F.FabID,ItemType,TypeId,F.Content, " & _
                       " ContentId, WeavenId,WeavenType,F.Color,Counts,CountId,F.Width, " & _
                       " F.Rate,(OpStock+StockQty+stockQTyA+stockQtyB+OpStockA+OpStockB) as Stock,  " & _
                       " F.Unit,F.Reference,WidthUnit,OpStock+StockQTy as StockQty,OpStockA+StockQtyA as StockQtyA, " & _
                       " OpStockB+StockQtyB as StockQtyB  from tblOrderDtl O,tblSamplehdr H,tblSampleFabricDtl S,FAbricMst F  " & _
                       " where O.Style=H.Style and O.SeasonId=H.SeasonId and  S.SampNo=H.SampNo And F.FabID=s.FabID" & strCond
        Else
            ' "Where 1=1" lets the Active test and strCond both start with " And" without a
            ' special case.
            HelpQry = " Select ItemCode, UserCode,FabID,ItemType,TypeId,Content,ContentId," & _
                       " WeavenId,WeavenType,Color,Counts,CountId,Width,Rate," & _
                       "(OpStock+StockQty+stockQTyA+stockQtyB+OpStockA+OpStockB) as Stock," & _
                       " Unit,Reference,WidthUnit,OpStock+StockQTy as StockQty,OpStockA+StockQtyA as StockQtyA,OpStockB+StockQtyB as StockQtyB" & _
                       " From  FabricMst  Where 1=1 And Active='" & Trim(strActive) & "'" & strCond
        End If
        Dim FRMHLP As New frmHelp
        ' The caller's SearchBy value is passed straight through as the first PopulateControls
        ' argument.
        If FRMHLP.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) = True Then FRMHLP.ShowDialog()
        FRMHLP.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabITemCode.Ret = True

                ' ItemCode joins the item code and user code with a slash; for example, "F001" and
                ' "U12" give "F001/U12", while ItemCodeNew keeps just "F001".
                FabITemCode.ItemCode = Trim(HelpDT.Rows(0).Item("ItemCode")) & "/" & Trim(HelpDT.Rows(0).Item("UserCode"))

                FabITemCode.ItemCodeNew = Trim(HelpDT.Rows(0).Item("ItemCode"))
                FabITemCode.FabId = Val(HelpDT.Rows(0).Item("FabId"))
                FabITemCode.FabType = Trim(HelpDT.Rows(0).Item("ItemType"))
                FabITemCode.FabTypeID = Val(HelpDT.Rows(0).Item("TypeId"))
                FabITemCode.Content = Trim(HelpDT.Rows(0).Item("Content"))
                FabITemCode.ContentId = Val(HelpDT.Rows(0).Item("ContentId"))
                FabITemCode.CntCns = Trim(HelpDT.Rows(0).Item("Counts"))
                FabITemCode.CountId = Val(HelpDT.Rows(0).Item("CountId"))
                FabITemCode.Color = Trim(HelpDT.Rows(0).Item("Color"))
                ' Width is kept as trimmed text rather than converted with Val.
                FabITemCode.Width = Trim(HelpDT.Rows(0).Item("Width"))
                ' The same Rate column fills both FabRate here and Rate further down.
                FabITemCode.FabRate = Val(HelpDT.Rows(0).Item("Rate"))
                FabITemCode.FabWeaveId = Val(HelpDT.Rows(0).Item("WeavenId"))
                FabITemCode.FabWeaveType = Trim(HelpDT.Rows(0).Item("WeavenType") & "")
                FabITemCode.Stock = Val(HelpDT.Rows(0).Item("Stock"))
                FabITemCode.Unit = Trim(HelpDT.Rows(0).Item("Unit"))
                FabITemCode.FabRef = Trim(HelpDT.Rows(0).Item("Reference") & "")
                FabITemCode.WidthUnit = Trim(HelpDT.Rows(0).Item("WidthUnit"))
                FabITemCode.StockQty = Val(HelpDT.Rows(0).Item("StockQty"))
                ' DataRow column lookup by name ignores case when only one column matches, so
                ' "STockQtyA" still finds StockQtyA.
                FabITemCode.StockQtyA = Val(HelpDT.Rows(0).Item("STockQtyA"))
                FabITemCode.StockQtyB = Val(HelpDT.Rows(0).Item("StockQtyB"))
                FabITemCode.Rate = Val(HelpDT.Rows(0).Item("Rate"))

            End If
        Catch ex As Exception
            FabITemCode.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function


End Class
End Namespace
