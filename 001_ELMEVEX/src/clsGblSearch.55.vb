' Each function lets the user pick one fabric or trim record from a lookup dialog and returns it
' as a result structure. It first fills the shared arrays StrColName, StrColCap and StrColWidth
' and the shared SQL string HelpQry. It then creates a frmHelp, calls PopulateControls and shows
' the dialog only when that call returns True. Afterwards it copies the first row of the shared
' HelpDT into the result, setting Ret to True. The shared state must be set before
' PopulateControls is called, and HelpDT is read only after the form is disposed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Linq
Imports ADODB

Namespace ELMEVEX
Partial Public Class clsGblSearch
    Public Function RegIssITemCode(Optional ByVal strDefText As String = "", Optional ByVal StrType As String = "", Optional ByVal strCond As String = "") As FabItemType
        ' New Object(20) gives 21 slots. Indexes 0 to 17 are filled below and 18 to 20 stay
        ' Nothing. The three arrays are parallel, so an entry at one index in StrColCap or
        ' StrColWidth belongs to the StrColName entry at that index.
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}

        ' Each name here matches a column alias in HelpQry below, such as F.Counts as CntCns, so
        ' the same list works for all three query branches.
        StrColName(0) = "ItemCode"
        StrColName(1) = "FabID"
        StrColName(2) = "FabType"
        StrColName(3) = "FabTypeID"
        StrColName(4) = "Content"
        StrColName(5) = "ContentID"
        StrColName(6) = "FabWeaveID"
        StrColName(7) = "FabWeaveType"
        StrColName(8) = "Color"
        StrColName(9) = "CntCns"
        StrColName(10) = "CountId"
        StrColName(11) = "Width"
        StrColName(12) = "Stock"
        StrColName(13) = "FabRef"
        StrColName(14) = "POSLNO"
        StrColName(15) = "StockQty"
        StrColName(16) = "StockQtyA"
        StrColName(17) = "StockQtyB"

        StrColCap(0) = "Item Code"
        StrColCap(1) = "FabID"
        StrColCap(2) = "FabType"
        StrColCap(3) = "FabTypeId"
        StrColCap(4) = "Content"
        StrColCap(5) = "ContentID"
        StrColCap(6) = "WeaveID"
        StrColCap(7) = "WeaveType"
        StrColCap(8) = "Color/Pattern"
        StrColCap(9) = "Counts"
        StrColCap(10) = "CountId"
        StrColCap(11) = "Width"
        StrColCap(12) = "Stock"
        StrColCap(13) = "Reference"
        StrColCap(14) = "POSLNO"
        StrColCap(15) = "StockQty"
        StrColCap(16) = "StockQtyA"
        StrColCap(17) = "StockQtyB"

        StrColWidth(0) = 40
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 50
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 40
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0

        ' The stock filter is appended before the branch is chosen, so it applies to every query.
        ' Because it starts with And, a caller's strCond must be empty or also begin with And. For
        ' example, an empty strCond makes the Y query end with Where 1=1 And
        ' F.StockQty+...+F.StockQtyB > 0.
        strCond = strCond & " And F.StockQty+F.OpStock +F.OpstockA+F.StockQtyA+F.OpstockB+F.StockQtyB> 0 "

        ' StrType picks the row source: R joins booked orders and fabric specs, S joins sample
        ' fabric details, and Y uses the fabric master alone. Leading and trailing spaces are
        ' ignored by the Trim.
        If Trim(StrType) = "R" Then
            ' Stock is the sum of all six opening and current quantity columns, and the three
            ' StockQty columns split that total into pairs. With OpStock 10, StockQty 5, OpStockA
            ' 2, StockQtyA 0, OpStockB 0 and StockQtyB 1, Stock is 18, StockQty 15, StockQtyA 2
            ' and StockQtyB 1. POSLNO is the spec number S.SPNo.
            HelpQry = " Select Distinct F.ItemCode,F.FabId,F.ItemType as FabType,F.TypeID as FabTypeID,F.Content,F.ContentID, " & _
                 " F.WeavenID as FabWeaveID,F.WeavenType as FabWeaveType,F.Color,F.Counts as CntCns,f.CountID, " &
                     " F.Width,F.OpStock+F.StockQty+F.OpStockA+F.OpStockB+F.StockQtyA+F.StockQtyB as Stock,F.Reference as FabRef,S.SPNo as POSLNO, " & _
                      " F.OpStock+F.StockQty as StockQty,F.OpStockA+F.StockQtyA as StockQtyA,F.OpStockB+F.StockQtyB as StockQtyB " & _
                      " from FabricMst F,QrybookedOrders O,tblFabspec S  Where O.ORderID = s.OrderID And F.FabID = S.FabID " & strCond
        ElseIf Trim(StrType) = "S" Then
            ' Sample fabrics have no spec row, so POSLNO is the constant 0.
            HelpQry = " Select Distinct F.ItemCode,F.FabId,F.ItemType as FabType,F.TypeID as FabTypeID,F.Content,F.ContentID, " & _
             " F.WeavenID as FabWeaveID,F.WeavenType as FabWeaveType,F.Color,F.Counts as CntCns,f.CountID,  " &
                 " F.Width,F.OpStock+F.StockQty+F.OpStockA+F.OpStockB+F.StockqtyA+F.StockQtyB as Stock,F.Reference as FabRef,0 as POSLNO, " & _
                  " F.OpStock+F.StockQty as StockQty,F.OpStockA+F.StockQtyA as StockQtyA,F.OpStockB+F.StockQtyB as StockQtyB " & _
                 " from FabricMst F,tblSampleFabricDtl S  Where F.FabID = S.FabID " & strCond
        ElseIf Trim(StrType) = "Y" Then
            ' Where 1=1 gives the appended And conditions a clause to attach to, since this branch
            ' has no join condition.
            HelpQry = " Select Distinct F.ItemCode,F.FabId,F.ItemType as FabType,F.TypeID as FabTypeID,F.Content,F.ContentID, " & _
             " F.WeavenID as FabWeaveID,F.WeavenType as FabWeaveType,F.Color,F.Counts as CntCns,f.CountID,  " &
                 " F.Width,F.OpStock+F.StockQty+F.OpStockA+F.OpstockB+F.StockQtyA+F.StockQtyB as Stock,F.Reference as FabRef,0 as POSLNO, " & _
                  " F.OpStock+F.StockQty as StockQty,F.OpStockA+F.StockQtyA as StockQtyA,F.OpStockB+F.StockQtyB as StockQtyB " & _
                 " from FabricMst F  Where 1=1 " & strCond
        Else
            ' Any other StrType returns at once, with no dialog shown and Ret not set by this
            ' call.
            Exit Function
        End If

        Dim frmobjHelp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. HelpDT is read below either
        ' way, so the result depends on what HelpDT holds after this call.
        If frmobjHelp.PopulateControls(0, "Fabric Master", 1, Trim(strDefText), True) = True Then frmobjHelp.ShowDialog()
        frmobjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                RegIssITemCode.Ret = True
                ' A DBNull passed to Trim throws. The catch then shows the error and sets Ret back
                ' to False.
                RegIssITemCode.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
                ' Val keeps only the leading numeric part of the text, so "12abc" becomes 12 and
                ' non-numeric text becomes 0.
                RegIssITemCode.FabId = Val(HelpDT.Rows(0)("FabId"))
                RegIssITemCode.FabType = Trim(HelpDT.Rows(0)("FabType"))
                RegIssITemCode.FabTypeID = Val(HelpDT.Rows(0)("FabTypeId"))
                RegIssITemCode.Content = Trim(HelpDT.Rows(0)("Content"))
                RegIssITemCode.ContentId = Val(HelpDT.Rows(0)("ContentId"))
                RegIssITemCode.CntCns = Trim(HelpDT.Rows(0)("CntCns"))
                RegIssITemCode.CountId = Val(HelpDT.Rows(0)("CountId"))
                RegIssITemCode.Color = Trim(HelpDT.Rows(0)("Color"))
                RegIssITemCode.Width = Trim(HelpDT.Rows(0)("Width"))
                RegIssITemCode.FabWeaveId = Val(HelpDT.Rows(0)("FabWeaveID"))
                ' Appending "" turns a DBNull into an empty string before Trim, so a null weave
                ' type or reference gives "" instead of an exception.
                RegIssITemCode.FabWeaveType = Trim(HelpDT.Rows(0)("FabWeaveType") & "")
                RegIssITemCode.Stock = Val(HelpDT.Rows(0)("Stock"))
                RegIssITemCode.StockQty = Val(HelpDT.Rows(0)("StockQty"))
                RegIssITemCode.StockQtyA = Val(HelpDT.Rows(0)("StockQtyA"))
                RegIssITemCode.StockQtyB = Val(HelpDT.Rows(0)("StockQtyB"))
                RegIssITemCode.FabRef = Trim(HelpDT.Rows(0)("FabRef") & "")
                ' POSLNO is 0 for the S and Y branches because their queries select a constant 0.
                RegIssITemCode.POSLNO = Val(HelpDT.Rows(0)("POSLNO"))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Fields assigned before the failing line keep their values. Callers must check Ret
            ' rather than the fields.
            RegIssITemCode.Ret = False
        End Try
    End Function
    ''' <summary>
    ''' Here strCond is the text after From, so it must supply the table or view name and any Where
    ''' clause. An empty strCond leaves a query ending in From.
    ''' </summary>
    Public Function FabHelpForrpt(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As FabItemType

        ' Seven slots are created and indexes 0 to 5 are used. Fabid has width 0 but is still
        ' selected and read back.
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        StrColName(0) = "Color"
        StrColName(1) = "Counts"
        StrColName(2) = "Width"
        StrColName(3) = "Reference"
        StrColName(4) = "ItemCode"
        StrColName(5) = "Fabid"

        StrColCap(0) = "Color/Pattern"
        StrColCap(1) = "Counts"
        StrColCap(2) = "Width"
        StrColCap(3) = "FabRef"
        StrColCap(4) = "ItemCode"
        StrColCap(5) = "Fabid"

        StrColWidth(0) = 150
        StrColWidth(1) = 200
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0

        HelpQry = " Select Distinct Color,Counts,Width,Reference,Itemcode,Fabid From " & strCond
        Dim frmobjHelp As New frmHelp
        If frmobjHelp.PopulateControls(0, "Used Fabric List", 1, Trim(strDefText), True) = True Then frmobjHelp.ShowDialog()
        frmobjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabHelpForrpt.Ret = True
                ' The column is selected as Fabid and read as FabId. DataRow lookup by name falls
                ' back to a case-insensitive match, so this still finds it.
                FabHelpForrpt.FabId = Val(HelpDT.Rows(0)("FabId"))
                FabHelpForrpt.CntCns = Trim(HelpDT.Rows(0)("Counts"))
                FabHelpForrpt.Color = Trim(HelpDT.Rows(0)("Color"))
                FabHelpForrpt.Width = Trim(HelpDT.Rows(0)("Width"))
                ' Only Reference is null-tolerant here. A null in Counts, Color or Width goes to
                ' the catch and sets Ret to False.
                FabHelpForrpt.FabRef = Trim(HelpDT.Rows(0)("Reference") & "")
            End If
        Catch ex As Exception
            FabHelpForrpt.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' This follows the same pattern as FabHelpForrpt, but for trims, and strCond again supplies
    ''' everything after From.
    ''' </summary>
    Public Function TrimHelpForrpt(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As TrimCodeType
        StrColName = New Object(5) {}
        StrColCap = New Object(5) {}
        StrColWidth = New Object(5) {}

        StrColName(0) = "TrimType"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItColor"
        StrColName(3) = "ItSize"
        StrColName(4) = "ItStyle"
        StrColName(5) = "TrimId"

        StrColCap(0) = "TrimType"
        StrColCap(1) = "ItemDesc"
        StrColCap(2) = "ItColor"
        StrColCap(3) = "ItSize"
        StrColCap(4) = "ItStyle"
        StrColCap(5) = "TrimId"

        StrColWidth(0) = 150
        StrColWidth(1) = 150
        StrColWidth(2) = 80
        StrColWidth(3) = 60
        StrColWidth(4) = 60
        StrColWidth(5) = 0

        ' ItemDesc is shown in the list but is not copied into the result.
        HelpQry = " Select Distinct TrimType,ItemDesc,ItColor,ItSize,ItStyle,Trimid From " & strCond
        Dim frmobjHelp As New frmHelp
        If frmobjHelp.PopulateControls(0, "Used Trims List", 1, Trim(strDefText), True) = True Then frmobjHelp.ShowDialog()
        frmobjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimHelpForrpt.Ret = True
                TrimHelpForrpt.TrimID = Val(HelpDT.Rows(0)("TrimId"))
                TrimHelpForrpt.TrimType = Trim(HelpDT.Rows(0)("TrimType"))
                ' Colour, size and style use the appended "" so nulls become empty strings. A null
                ' TrimType still reaches the catch.
                TrimHelpForrpt.TrimColor = Trim(HelpDT.Rows(0)("ItColor") & "")
                TrimHelpForrpt.TrimSize = Trim(HelpDT.Rows(0)("ItSize") & "")
                TrimHelpForrpt.TrimStyle = Trim(HelpDT.Rows(0)("ItStyle") & "")
            End If
        Catch ex As Exception
            TrimHelpForrpt.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' strHelpHdr becomes the dialog title, so callers can relabel the same fabric list.
    ''' </summary>
    Public Function FabHelpForOrd(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal strHelpHdr As String = "Used Fabric List") As FabItemType

        ' Weaven and Content are read back even though they have width 0 in the list.
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}

        StrColName(0) = "ItemCode"
        StrColName(1) = "FabColor"
        StrColName(2) = "CntCns"
        StrColName(3) = "Width"
        StrColName(4) = "Fabid"
        StrColName(5) = "Weaven"
        StrColName(6) = "Content"

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "Color/Pattern"
        StrColCap(2) = "CntCns"
        StrColCap(3) = "Width"
        StrColCap(4) = "Fabid"
        StrColCap(5) = "Weaven"
        StrColCap(6) = "Content"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0

        HelpQry = " Select Distinct ItemCode,FabColor,CntCns,Width,Fabid,Weaven,Content From " & strCond
        Dim frmobjHelp As New frmHelp
        If frmobjHelp.PopulateControls(0, strHelpHdr, 1, Trim(strDefText), True) = True Then frmobjHelp.ShowDialog()
        frmobjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabHelpForOrd.Ret = True
                ' Content, ItemCode, CntCns, FabColor and Width go through plain Trim, so a null
                ' in any of them sets Ret to False. Weaven alone is null-tolerant.
                FabHelpForOrd.Content = Trim(HelpDT.Rows(0)("Content"))
                FabHelpForOrd.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
                FabHelpForOrd.FabWeaveType = Trim(HelpDT.Rows(0)("Weaven") & "")
                FabHelpForOrd.FabId = Val(HelpDT.Rows(0)("FabId"))
                FabHelpForOrd.CntCns = Trim(HelpDT.Rows(0)("CntCns"))
                FabHelpForOrd.Color = Trim(HelpDT.Rows(0)("FabColor"))
                FabHelpForOrd.Width = Trim(HelpDT.Rows(0)("Width"))
            End If
        Catch ex As Exception
            FabHelpForOrd.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' HlpType "Item" switches three column names to those of a source that uses Color, Counts and
    ''' WeavenType instead of FabColor, CntCns and Weaven. Any other value, including empty, takes
    ''' the second set.
    ''' </summary>
    Public Function FabHelpForOrdStk(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal HlpType As String = "") As FabItemType

        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}

        StrColName(0) = "ItemCode"
        If HlpType = "Item" Then
            StrColName(1) = "Color"
        Else
            StrColName(1) = "FabColor"
        End If

        StrColName(2) = "Reference"
        If HlpType = "Item" Then
            StrColName(3) = "Counts"
        Else
            StrColName(3) = "CntCns"
        End If
        StrColName(4) = "Width"
        StrColName(5) = "Fabid"
        If HlpType = "Item" Then
            StrColName(6) = "WeavenType"
        Else
            StrColName(6) = "Weaven"
        End If
        StrColName(7) = "Content"

        ' Captions are the same for both HlpType cases, so the user sees identical headings
        ' whichever source is queried.
        StrColCap(0) = "ItemCode"
        StrColCap(1) = "Color/Pattern"
        StrColCap(2) = "Reference"
        StrColCap(3) = "CntCns"
        StrColCap(4) = "Width"
        StrColCap(5) = "Fabid"
        StrColCap(6) = "Weaven"
        StrColCap(7) = "Content"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0

        If HlpType = "Item" Then
            ' The Item query has no Distinct, so duplicate rows from the source stay in the list.
            ' Both branches sort by content, then weave, counts, colour, reference and width.
            HelpQry = " Select  ItemCode,Color,Reference,Counts,Width,Fabid,WeavenType,Content From " & strCond
            HelpQry = HelpQry & " Order by Content,WeavenType,Counts,Color,Reference,Width"
        Else
            ' strCond must not include its own Order by, because one is appended after it.
            HelpQry = " Select Distinct ItemCode,FabColor,Reference,CntCns,Width,Fabid,Weaven,Content From " & strCond
            HelpQry = HelpQry & " Order by Content,Weaven,CntCns,FabColor,Reference,Width"
        End If

        Dim frmobjHelp As New frmHelp
        If frmobjHelp.PopulateControls(0, "Used Fabric List", 1, Trim(strDefText), True) = True Then frmobjHelp.ShowDialog()
        frmobjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabHelpForOrdStk.Ret = True
                FabHelpForOrdStk.Content = Trim(HelpDT.Rows(0)("Content"))
                FabHelpForOrdStk.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
                ' Weave, counts and colour are read by position (6, 3 and 1) rather than by name,
                ' because their names differ between the two HlpType cases while their positions
                ' in both Select lists are the same. With HlpType "Item", position 1 is Color;
                ' otherwise it is FabColor.
                FabHelpForOrdStk.FabWeaveType = Trim(HelpDT.Rows(0)(6) & "")
                FabHelpForOrdStk.FabId = Val(HelpDT.Rows(0)("FabId"))
                FabHelpForOrdStk.CntCns = Trim(HelpDT.Rows(0)(3))
                FabHelpForOrdStk.Color = Trim(HelpDT.Rows(0)(1))
                FabHelpForOrdStk.Width = Trim(HelpDT.Rows(0)("Width"))
                ' Reference is read by name because it has the same name in both queries.
                FabHelpForOrdStk.FabRef = Trim(HelpDT.Rows(0)("Reference") & "")
            End If
        Catch ex As Exception
            FabHelpForOrdStk.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Title becomes the dialog heading. Hlptype "Item" selects the Type column and drops Distinct,
    ''' like FabHelpForOrdStk.
    ''' </summary>
    Public Function TrimHelpForOrd(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal Hlptype As String = "", Optional ByVal Title As String = "Used Trims List") As TrimCodeType
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        ' ItemCode is listed and selected but is not copied into the TrimCodeType result.
        StrColName(0) = "ItemCode"
        If Hlptype = "Item" Then
            StrColName(1) = "Type"
        Else
            StrColName(1) = "TrimType"
        End If
        StrColName(2) = "ItemDesc"
        StrColName(3) = "ItColor"
        StrColName(4) = "ItSize"
        StrColName(5) = "ItStyle"
        StrColName(6) = "TrimId"

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "TrimType"
        StrColCap(2) = "ItemDesc"
        StrColCap(3) = "ItColor"
        StrColCap(4) = "ItSize"
        StrColCap(5) = "ItStyle"
        StrColCap(6) = "TrimId"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        If Hlptype = "Item" Then
            ' Sorting starts with the type column, whose name depends on Hlptype, followed by
            ' description, colour, size and style.
            HelpQry = " Select ItemCode,Type,ItemDesc,ItColor,ItSize,ItStyle,Trimid From " & strCond
            HelpQry = HelpQry & " Order by Type,ItemDesc,ItColor,ItSize,ItStyle"
        Else
            HelpQry = " Select Distinct ItemCode,TrimType,ItemDesc,ItColor,ItSize,ItStyle,Trimid From " & strCond
            HelpQry = HelpQry & " Order by TrimType,ItemDesc,ItColor,ItSize,ItStyle"
        End If
        Dim frmobjHelp As New frmHelp
        If frmobjHelp.PopulateControls(0, Title, 1, Trim(strDefText), True) = True Then frmobjHelp.ShowDialog()
        frmobjHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimHelpForOrd.Ret = True
                TrimHelpForOrd.TrimID = Val(HelpDT.Rows(0)("TrimId"))
                ' Position 1 holds Type or TrimType depending on Hlptype, so reading by position
                ' works for both. A null there goes to the catch.
                TrimHelpForOrd.TrimType = Trim(HelpDT.Rows(0)(1))
                TrimHelpForOrd.TrimColor = Trim(HelpDT.Rows(0)("ItColor") & "")
                TrimHelpForOrd.TrimSize = Trim(HelpDT.Rows(0)("ItSize") & "")
                TrimHelpForOrd.TrimStyle = Trim(HelpDT.Rows(0)("ItStyle") & "")
            End If
        Catch ex As Exception
            ' As in the other functions, Ret is False after an error, while TrimID may already
            ' hold the value read before the failure.
            TrimHelpForOrd.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
End Namespace
