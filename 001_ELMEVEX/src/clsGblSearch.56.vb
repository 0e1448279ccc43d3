' These methods open a lookup dialog (frmHelp) so the user can pick a trim item, color, unit,
' placement, reference or buyer order, and return the choice in a small result with a Ret flag.
' Each method first fills the class-level arrays StrColName, StrColCap and StrColWidth and the SQL
' text HelpQry, then creates frmHelp, calls PopulateControls and may show the dialog. After the
' dialog is disposed, it reads the first row of the class-level HelpDT. Because that state is
' shared, each call overwrites whatever the previous lookup left in it.
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrHType picks the query: "M" is the plain trim master, "C" adds cost rows and "S" limits
    ''' trims to those used in samples. IntDefCol indexes StrColName and names both the sort column
    ''' and the dialog's default column, so it must be 0 to 14, or up to 15 for "C". strCond is
    ''' pasted raw after the Active filter.
    ''' </summary>
    Public Function TrimITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "M") As TrimCodeType
        Dim StrActive As String

        ' ReDim with bounds 14 gives 15 slots, indexes 0 to 14. These slots match the select list
        ' of the "M" and "S" queries column for column.
        ReDim StrColName(14)
        ReDim StrColCap(14)
        ReDim StrColWidth(14)
        Select Case StrHType
            Case "C"
                ' ReDim drops the earlier arrays. No value is lost because nothing has been
                ' assigned yet, and the sixteenth slot holds CostNo.
                ReDim StrColName(15)
                ReDim StrColCap(15)
                ReDim StrColWidth(15)
            Case Else

        End Select
        StrColName(0) = "ItemCode"
        StrColName(1) = "UserCode"
        StrColName(2) = "T.TrimID"
        StrColName(3) = "M.ItemType"
        StrColName(4) = "TypeID"
        StrColName(5) = "Content"
        StrColName(6) = "ContentID"
        StrColName(7) = "ItemDesc"
        StrColName(8) = "ItColor"
        StrColName(9) = "ITSize"
        StrColName(10) = "ITStyle"
        StrColName(11) = "Stock"
        StrColName(12) = "Rate"
        StrColName(13) = "Unit"
        StrColName(14) = "StockReq"
        Select Case StrHType
            Case "C"
                StrColName(15) = "CostNo"
                StrColCap(15) = "CostNO"
                StrColWidth(15) = 0
            Case Else
        End Select

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "User Code"
        StrColCap(2) = "TrimID"
        StrColCap(3) = "Trim Name"
        StrColCap(4) = "TrimTypeId"
        StrColCap(5) = "Content"
        StrColCap(6) = "ContentID"
        StrColCap(7) = "ItemDesc"
        StrColCap(8) = "Color"
        StrColCap(9) = "Size"
        StrColCap(10) = "Style"
        StrColCap(11) = "Stock"
        StrColCap(12) = "Rate"
        StrColCap(13) = "Unit"
        StrColCap(14) = "StockReq"

        StrColWidth(0) = 50
        StrColWidth(1) = 0
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        ' The Active column is compared with 'Y' or 'N', so blnActive = False lists only inactive
        ' trims, not all of them.
        If blnActive = True Then StrActive = "Y" Else StrActive = "N"
        ' strCond is joined straight after the Active filter. It must be empty or begin with " And
        ' ...". For example, strCond "" with IntDefCol 3 gives " Order by M.ItemType". An
        ' IntDefCol outside the array bounds throws here, before any query runs.
        strCond = strCond & " Order by " & StrColName(IntDefCol)
        Select Case StrHType
            Case "M"
                ' SelectType and Tds persist between calls. Tds is cleared and GuIdentity set to
                ' "T" only when the mode changes, so two "M" calls in a row keep Tds, but "M"
                ' followed by "C" clears it.
                If SelectType <> "M" Then
                    Tds.Clear()

                    GuIdentity = "T"
                End If
                SelectType = "M"
                ' This query uses comma joins with the conditions in WHERE. Stock is computed as
                ' OpStock + StockQty, so a null in either column makes Stock null.
                HelpQry = " Select ItemCode,UserCode, T.TrimID,M.ItemType as ItemType,T.TypeID as TypeID,C.Content as Content, " & _
                            " C.ContentID as ContentID,T.ItemDesc as ItemDesc,T.ITColor , " & _
                            " T.ItSize as ITSize, T.ITStyle as ItStyle, (T.OpStock + T.StockQty) as Stock,T.Rate,T.Unit,T.StockReq " & _
                            " From tblTrimMst T,tblContentMst C,tblTypeMSt M Where " & _
                            " M.TypeID=T.TypeID And C.ContentID=T.ContentID And T.Active='" & Trim(StrActive) & "' " & strCond

            Case "C"
                If SelectType <> "C" Then
                    Tds.Clear()

                    GuIdentity = "T"
                End If
                SelectType = "C"
                ' Joining tblCostTrimDtl returns one row per cost-detail row of a trim, so the
                ' same trim can appear several times with different CostNo values.
                HelpQry = " Select ItemCode,UserCode, T.TrimID,M.ItemType as ItemType,T.TypeID as TypeID,C.Content as Content, " & _
                                       " C.ContentID as ContentID,T.ItemDesc as ItemDesc,T.ITColor , " & _
                                       " T.ItSize as ITSize, T.ITStyle as ItStyle, (T.OpStock + T.StockQty) as Stock,T.Rate,T.Unit,T.StockReq,CT.CostNo " & _
                                       " From tblTrimMst T,tblContentMst C,tblTypeMSt M,tblCostTrimDtl as CT Where " & _
                                       " M.TypeID=T.TypeID And C.ContentID=T.ContentID And CT.Trimid=T.Trimid and T.Active='" & Trim(StrActive) & "' " & strCond
            Case "S"
                If SelectType <> "S" Then
                    Tds.Clear()

                    GuIdentity = "T"
                End If
                SelectType = "S"
                ' This path goes order detail to sample header (on Style and SeasonId) to sample
                ' trims to trim master. Distinct removes the duplicates that several orders or
                ' samples sharing a trim would produce.
                HelpQry = " Select Distinct ItemCode,UserCode, T.TrimID,M.ItemType as ItemType,T.TypeID as TypeID,C.Content as Content, " & _
                           " C.ContentID as ContentID,T.ItemDesc as ItemDesc,T.ITColor , " & _
                           " T.ItSize as ITSize, T.ITStyle as ItStyle, (T.OpStock + T.StockQty) as Stock,T.Rate,T.Unit,T.StockReq " & _
                           " From tblOrderDtl as O,tblSamplehdr H,tblSampleTrims S,tblTrimMst T,tblContentMst C,tblTypeMSt M Where " & _
                           " O.Style=H.Style and O.SeasonId=H.SeasonId and H.SampNo=S.SampNo and T.TrimId=S.Trimid and " & _
                           "M.TypeID=T.TypeID And C.ContentID=T.ContentID And T.Active='" & Trim(StrActive) & "' " & strCond
            Case Else
                ' For any other StrHType, the method returns before the dialog, and no field of
                ' the result has been set.
                Exit Function
        End Select

        Dim frmH_Help As New frmHelp
        With frmH_Help
            If .PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True) = True Then
                ' If HelpDT holds exactly one row after PopulateControls, the dialog is skipped
                ' and that row is taken as the choice. For any other count, the user picks in the
                ' dialog.
                If HelpDT.Rows.Count <> 1 Then .ShowDialog()
            End If
        End With
        ' The form is disposed before HelpDT is read. The selection survives because HelpDT
        ' belongs to the class, not the form.
        frmH_Help.Dispose()
        Try

            ' Columns 2 and 3 are read by position, so they depend on TrimID and ItemType staying
            ' third and fourth in every select list. Only ITSize, ItColor, ItStyle and Unit get &
            ' "" to absorb nulls.
            If HelpDT.Rows.Count <> 0 Then
                TrimITemCode.Ret = True
                TrimITemCode.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
                TrimITemCode.TrimID = Val(HelpDT.Rows(0).Item(2))
                TrimITemCode.TrimType = Trim(HelpDT.Rows(0).Item(3))
                TrimITemCode.TypeID = Val(HelpDT.Rows(0).Item("TypeID"))
                TrimITemCode.TrimContent = Trim(HelpDT.Rows(0).Item("Content"))
                TrimITemCode.ContentID = Val(HelpDT.Rows(0).Item("ContentId"))
                TrimITemCode.TrimDesc = Trim(HelpDT.Rows(0).Item("ItemDesc"))
                TrimITemCode.TrimSize = Trim(HelpDT.Rows(0).Item("ITSize") & "")
                TrimITemCode.TrimColor = Trim(HelpDT.Rows(0).Item("ItColor") & "")
                TrimITemCode.TrimStyle = Trim(HelpDT.Rows(0).Item("ItStyle") & "")
                TrimITemCode.Stock = Val(HelpDT.Rows(0).Item("Stock"))
                TrimITemCode.TrimRate = Val(HelpDT.Rows(0).Item("Rate"))
                TrimITemCode.Unit = Trim(HelpDT.Rows(0).Item("Unit") & "")
                TrimITemCode.StockReq = Trim(HelpDT.Rows(0).Item("StockReq"))
            End If
        Catch ex As Exception
            ' An exception, such as a null in a column without & "", lands here. Ret becomes
            ' False, but any fields filled before the failure keep their values.
            TrimITemCode.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Only slot 0 of the two-slot arrays is filled. If lngOrderid &gt; 0, colors are limited to
    ''' that order's assortment headers; otherwise every distinct color in tblAssortHdr is listed.
    ''' </summary>
    Public Function ColorHelp(Optional ByVal StrDeftext As String = "", Optional ByVal lngOrderid As Long = 0) As AColor
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "Color"
        StrColCap(0) = "Color"
        StrColWidth(0) = 520

        If lngOrderid > 0 Then
            HelpQry = "Select Distinct Color From tblAssortHdr Where Orderid=" & Val(lngOrderid) & " Order by COlor"
        Else : HelpQry = "Select Distinct Color From tblAssortHdr Order by COlor"
        End If
        Dim frmH_Help As New frmHelp
        With frmH_Help
            ' Unlike TrimITemCode, this method shows the dialog whenever PopulateControls returns
            ' True, even when only one color matches.
            If .PopulateControls(0, "Color Selection", 1, Trim(StrDeftext), True) = True Then
                .ShowDialog()
            End If
        End With
        frmH_Help.Dispose()
        Try

            If HelpDT.Rows.Count <> 0 Then
                ' The value is assigned without Trim or a null guard. Ret is set only after it, so
                ' a failure leaves Ret unset.
                ColorHelp.Color = HelpDT.Rows(0)("Color")
                ColorHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Same flow as ColorHelp, but over fabric master colors, with zero-length colors excluded in
    ''' SQL.
    ''' </summary>
    Public Function FabColorHelp(Optional ByVal StrDeftext As String = "") As AColor
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "Color"
        StrColCap(0) = "Color"
        StrColWidth(0) = 520
        HelpQry = "Select Distinct Color From tblFabricMst where Len(Color)<>0 Order by COlor"
        Dim frmH_Help As New frmHelp
        With frmH_Help
            If .PopulateControls(0, "Color Selection", 1, Trim(StrDeftext), True) = True Then
                .ShowDialog()
            End If
        End With
        frmH_Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabColorHelp.Color = HelpDT.Rows(0)("Color")
                FabColorHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Type "F" reads units from the fabric master and "Y" from the yarn master. Any other Type
    ''' returns before the dialog, leaving the result unset.
    ''' </summary>
    Public Function UnitHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As UnitType
        ReDim StrColName(0)
        ReDim StrColCap(0)
        ReDim StrColWidth(0)
        StrColName(0) = "Unit"
        StrColCap(0) = "Unit"
        StrColWidth(0) = 520
        Dim StrCondition As String
        ' StrCondition starts as Nothing, and VB string concatenation treats Nothing as an empty
        ' string, so this yields just the WHERE clause.
        StrCondition = StrCondition & " Where Len(Unit) <> 0"
        If Type = "F" Then
            HelpQry = "Select Distinct Unit from tblFabricMst " & StrCondition
        ElseIf Type = "Y" Then
            HelpQry = "Select Distinct Unit from tblYarnMst " & StrCondition
        Else
            Exit Function
        End If
        Dim frmH_Help As New frmHelp
        With frmH_Help
            If .PopulateControls(0, "Unit Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        frmH_Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                UnitHelp.Ret = True
                UnitHelp.Unit = Trim(HelpDT.Rows(0).Item(0))
            End If
        Catch ex As Exception
            UnitHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Type is accepted but not used; placements always come from tblFabSpec. Unlike the color
    ''' lookups, an empty selection sets Ret to False explicitly.
    ''' </summary>
    Public Function PositionHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As PosType
        ReDim StrColName(0)
        ReDim StrColCap(0)
        ReDim StrColWidth(0)
        StrColName(0) = "Pos"
        StrColCap(0) = "Placement"
        StrColWidth(0) = 520
        Dim StrCondition As String
        StrCondition = StrCondition & " where Len(Pos) <> 0 "
        HelpQry = "Select Distinct Pos from tblFabSpec " & StrCondition

        Dim frmH_Help As New frmHelp
        With frmH_Help
            If .PopulateControls(0, "Placement Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        frmH_Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                PositionHelp.Ret = True
                ' The value is read by position, since the query returns only the Pos column.
                PositionHelp.Position = Trim(HelpDT.Rows(0)(0))
            Else : PositionHelp.Ret = False
            End If
        Catch ex As Exception
            PositionHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Same Type handling as UnitHelp: "F" reads fabric references, "Y" reads yarn references, and
    ''' anything else returns early with no dialog.
    ''' </summary>
    Public Function RefHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As RefType
        ReDim StrColName(0)
        ReDim StrColCap(0)
        ReDim StrColWidth(0)
        StrColName(0) = "Reference"
        StrColCap(0) = "Reference"
        StrColWidth(0) = 520
        Dim StrCondition As String
        StrCondition = StrCondition & " where Len(Reference) <> 0 "
        If Type = "F" Then
            HelpQry = "Select Distinct Reference from tblFabricMst " & StrCondition
        ElseIf Type = "Y" Then
            HelpQry = "Select Distinct Reference from tblYarnMst " & StrCondition
        Else
            Exit Function
        End If
        Dim frmH_Help As New frmHelp
        With frmH_Help
            If .PopulateControls(0, "Reference Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        frmH_Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                RefHelp.Ret = True
                RefHelp.Ref = Trim(HelpDT.Rows(0)(0))
            Else : RefHelp.Ret = False
            End If
        Catch ex As Exception
            RefHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' The color &lt;&gt; '' test also drops null colors, because comparing NULL in SQL never
    ''' yields true. Type selects the fabric or yarn master, as in RefHelp.
    ''' </summary>
    Public Function ColPATHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As ColPattype
        ReDim StrColName(0)
        ReDim StrColCap(0)
        ReDim StrColWidth(0)
        StrColName(0) = "Color"
        StrColCap(0) = "Color/Pattern"
        StrColWidth(0) = 520
        Dim StrCondition As String
        If Type = "F" Then
            HelpQry = "Select Distinct Color from tblFabricMst where color <>''" & StrCondition
        ElseIf Type = "Y" Then
            HelpQry = "Select Distinct Color from tblYarnMst where color <>''" & StrCondition
        Else
            Exit Function
        End If
        Dim frmH_Help As New frmHelp
        With frmH_Help
            If .PopulateControls(0, "color Help", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        frmH_Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ColPATHelp.Ret = True
                ColPATHelp.Col = Trim(HelpDT.Rows(0)(0))
            Else : ColPATHelp.Ret = False
            End If
        Catch ex As Exception
            ColPATHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Lists buyer orders for one company. The joins return one row per order-detail line, so an
    ''' IPO with several orders appears several times. Sorting by IPONO descending puts the highest
    ''' numbers first.
    ''' </summary>
    Public Function IPONOHelp(ByVal strDefText As String, ByVal CompId As Integer) As IPOs
        ReDim StrColName(5) : ReDim StrColCap(5) : ReDim StrColWidth(5)
        Dim StrCondition As String
        StrColName(0) = "D.IPONO" : StrColName(1) = "IPODt"
        StrColName(2) = "OrderNo" : StrColName(3) = "OrderID"
        StrColName(4) = "D.Buyer" : StrColName(5) = "BuyerId"
        StrColCap(0) = "IPO NO" : StrColCap(1) = "JOB Date"
        StrColCap(2) = "Order No" : StrColCap(3) = "Order Id"
        StrColCap(4) = "Buyer" : StrColCap(5) = "Buyer Id"
        StrColWidth(0) = 100 : StrColWidth(1) = 100
        StrColWidth(2) = 100 : StrColWidth(3) = 0
        StrColWidth(4) = 320 : StrColWidth(5) = 0

        StrCondition = " Where M.IPONO=D.IPONO and M.BuyerId=B.BuyerId and M.CompanyId = " & CompId
        ' convert with style 103 formats IPODt as dd/mm/yyyy text, so IPODate receives a string,
        ' not a date value.
        HelpQry = " Select" &
                    " M.IPONO,convert(char(10),M.IPODt,103),D.OrderNo,D.OrderId,B.Buyer,B.BUyerId" &
                    " From  tblOrderHdr M, tblOrderDtl D, tblBuyerMst B " &
                    "  " & StrCondition & " Order by M.IPONO Desc "

        Dim frmH_Help As New frmHelp
        With frmH_Help
            If .PopulateControls(0, "Buyer Orders", 1, Trim(strDefText), True) = True Then
                .ShowDialog()
            End If
        End With
        frmH_Help.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                IPONOHelp.Ret = True
                ' All six values are read by position, matching the select order: IPO number,
                ' date, order number, order id, buyer and buyer id. IPONO and OrderId pass through
                ' Val, while BuyerId is kept as trimmed text.
                IPONOHelp.IPONO = Val(HelpDT.Rows(0)(0))
                IPONOHelp.IPODate = HelpDT.Rows(0)(1)
                IPONOHelp.OrderNo = Trim(HelpDT.Rows(0)(2))
                IPONOHelp.OrderId = Val(HelpDT.Rows(0)(3))
                IPONOHelp.Buyer = Trim(HelpDT.Rows(0)(4))
                IPONOHelp.BuyerId = Trim(HelpDT.Rows(0)(5))
            End If
        Catch ex As Exception
            IPONOHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
End Class
End Namespace
