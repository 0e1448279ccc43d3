' Gives lookup pickers for fabrics on pre-cost and sample sheets, for sizes, factories and yarns.
' Each method follows the same path: it fills the class-level StrColName, StrColCap and
' StrColWidth arrays and HelpQry, then creates frmHelp and calls PopulateControls with a starting
' column, a caption and the trimmed default text. The dialog is shown modally only when
' PopulateControls returns True, and is disposed right after. The first row of HelpDT is then
' copied into a typed result whose Ret flag marks a pick. Every call overwrites these shared
' fields, so they only ever describe the latest lookup.
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Fabric picker over pre-cost fabric detail rows. strCond is appended verbatim after the last
    ''' join condition, so it must begin with a space and "And" (for example " And PH.CostNo=12"),
    ''' or be empty.
    ''' </summary>
    Public Function CostItemCodeRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 0, Optional ByVal strType As String = "O") As ItemCodeType
        ' New Object(16) gives 17 slots (0 to 16), one per selected column. The three arrays are
        ' index-aligned with each other and with the SELECT list in HelpQry.
        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}
        ' The Distinct prefix sits on the first column name, matching the Select Distinct in
        ' HelpQry.
        StrColName(0) = "Distinct F.FabId"
        StrColName(1) = "T.ItemType"
        StrColName(2) = "T.TypeId"
        StrColName(3) = "C.Contentid"
        StrColName(4) = "C.Content"
        StrColName(5) = "F.ItemCode"
        StrColName(6) = "F.GSM"
        StrColName(7) = "D.Cons_UOMID"
        StrColName(8) = "U.UOMCode"
        StrColName(9) = "D.Cons"
        StrColName(10) = "D.Rate_UOMId"
        StrColName(11) = "UM.UOMCode"
        StrColName(12) = "D.Rate"
        StrColName(13) = "D.Currc"
        StrColName(14) = "D.Source"
        StrColName(15) = "F.OpStock"
        StrColName(16) = "isnull(Remarks,'') as Remarks"

        StrColCap(0) = "FabId"
        StrColCap(1) = "Fabric"
        StrColCap(2) = "TypeId"
        StrColCap(3) = "Contentid"
        StrColCap(4) = "Composition"
        StrColCap(5) = "ItemCode"
        StrColCap(6) = "GSM"
        StrColCap(7) = "Cons_UOMID"
        StrColCap(8) = "UOMCode"
        StrColCap(9) = "Cons"
        StrColCap(10) = "Rate_UOMId"
        StrColCap(11) = "RateUOM"
        StrColCap(12) = "Rate"
        StrColCap(13) = "Currc"
        StrColCap(14) = "Source"
        StrColCap(15) = "OpStock"
        StrColCap(16) = "Remarks"

        ' A width of 0 is used for the id columns (FabId, TypeId, Contentid and both UOM ids).
        ' They are still fetched so their values reach the result, while the visible columns carry
        ' names and codes.
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 70
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 80
        StrColWidth(14) = 80
        StrColWidth(15) = 80
        StrColWidth(16) = 80

        ' D.GroupList='Group'+PH.CnfGroup keeps only detail rows whose group matches the header's
        ' confirmed group. For example, a CnfGroup of 2 selects rows with GroupList 'Group2'.
        ' Distinct folds repeats of the same fabric with identical values across several costings
        ' into one row.
        HelpQry = " Select Distinct F.FabId ," & _
                  "T.ItemType,T.TypeId,C.Contentid,C.Content,F.ItemCode,F.GSM, " & _
                  " D.Cons_UOMID,U.UOMCode,D.Cons,D.Rate_UOMId,UM.UOMCode,D.Rate,D.Currc,Source,F.OpStock,isnull(Remarks,'') as Remarks " & _
                  " From tblFabricMst as F,tblTypeMst as T,TblContentMst as C,TblUOMmst as U, TblUOMmst as UM,tblpreCostFabricDtl D,tblpreCostHdr as PH  " & _
                  " Where PH.CostNo=D.CostNo and D.FabId = F.FabId And F.TypeId = T.TypeId" & _
                  " And F.ContentId = C.ContentId And U.UOMId = D.Cons_UOMID And Rate_UOMId=UM.UOMID  and D.GroupList='Group'+PH.CnfGroup " & strCond

        Dim FrmM As New frmHelp
        ' If PopulateControls returns False the dialog is never shown, but HelpDT is still read
        ' below.
        If FrmM.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) Then FrmM.ShowDialog()
        FrmM.Dispose()

        Try
            ' Only row 0 is used. When there are no rows nothing is assigned here, and unlike
            ' FactoryHelp there is no Else setting Ret to False.
            If HelpDT.Rows.Count <> 0 Then
                CostItemCodeRet.Ret = True
                CostItemCodeRet.FabId = Val(HelpDT.Rows(0)(0))
                CostItemCodeRet.Fabric = Trim(HelpDT.Rows(0).Item(1))
                CostItemCodeRet.TypeId = Val(HelpDT.Rows(0).Item(2))
                CostItemCodeRet.Contentid = Val(HelpDT.Rows(0).Item(3))
                CostItemCodeRet.Composition = Trim(HelpDT.Rows(0).Item(4))
                ' Appending "" turns a DBNull into an empty string before Trim. Fields read
                ' without it (Fabric, Composition, UOMCode, RateUOMCode) throw on DBNull and drop
                ' into the Catch. Remarks is protected by isnull in the SQL.
                CostItemCodeRet.ItemCode = Trim(HelpDT.Rows(0).Item(5) & "")
                CostItemCodeRet.GSM = Val(HelpDT.Rows(0).Item(6))
                CostItemCodeRet.UOMID = Val(HelpDT.Rows(0)(7))
                CostItemCodeRet.UOMCode = Trim(HelpDT.Rows(0)(8))
                CostItemCodeRet.Cons = Val(HelpDT.Rows(0)(9))
                CostItemCodeRet.RateUOMId = Val(HelpDT.Rows(0)(10))
                CostItemCodeRet.RateUOMCode = Trim(HelpDT.Rows(0)(11))
                CostItemCodeRet.Rate = Val(HelpDT.Rows(0)(12))
                CostItemCodeRet.Currency = Trim(HelpDT.Rows(0)(13) & "")
                CostItemCodeRet.source = Trim(HelpDT.Rows(0)(14) & "")
                CostItemCodeRet.OpStock = Val(HelpDT.Rows(0)(15))
                CostItemCodeRet.Remarks = Trim(HelpDT.Rows(0)(16))
            End If
        Catch ex As Exception
            ' Any conversion error in the copy lands here. Fields assigned before the failing
            ' column keep their values, so callers should test Ret rather than the fields.
            CostItemCodeRet.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same flow as CostItemCodeRet, but it reads sample fabric detail. UOM comes from the detail
    ''' row, while the rate and its UOM come from the fabric master. It adds the Allow and Position
    ''' columns, and strCond again follows a join condition with no separator.
    ''' </summary>
    Public Function SampleItemCodeRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 0, Optional ByVal strType As String = "O") As ItemCodeType
        ' 18 slots (0 to 17). The order here puts Source, Remarks and OpStock last, which differs
        ' from CostItemCodeRet, so the indexes read below differ between the two methods.
        StrColName = New Object(17) {}
        StrColCap = New Object(17) {}
        StrColWidth = New Object(17) {}
        StrColName(0) = "Distinct F.FabId"
        StrColName(1) = "T.ItemType"
        StrColName(2) = "T.TypeId"
        StrColName(3) = "C.Contentid"
        StrColName(4) = "C.Content"
        StrColName(5) = "F.ItemCode"
        StrColName(6) = "F.GSM"
        StrColName(7) = "D.UOMID"
        StrColName(8) = "U.UOMCode"
        StrColName(9) = "D.Cons"
        StrColName(10) = "F.RateUOMId"
        StrColName(11) = "UM.UOMCode"
        StrColName(12) = "F.Rate"
        StrColName(13) = "D.Allow"
        StrColName(14) = "D.Position"
        StrColName(15) = "Source"
        StrColName(16) = "isnull(Remarks,'') as Remarks"
        StrColName(17) = "OpStock"

        StrColCap(0) = "FabId"
        StrColCap(1) = "Fabric"
        StrColCap(2) = "TypeId"
        StrColCap(3) = "Contentid"
        StrColCap(4) = "Composition"
        StrColCap(5) = "ItemCode"
        StrColCap(6) = "GSM"
        StrColCap(7) = "UOMID"
        StrColCap(8) = "UOMCode"
        StrColCap(9) = "Cons"
        StrColCap(10) = "RateUOMId"
        StrColCap(11) = "Rate UOM"
        StrColCap(12) = "Rate"
        StrColCap(13) = "Allow"
        StrColCap(14) = "Position"
        StrColCap(15) = "Source"
        StrColCap(16) = "Remarks"
        StrColCap(17) = "OpStock"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 80
        StrColWidth(14) = 80
        StrColWidth(15) = 80
        StrColWidth(16) = 150
        StrColWidth(17) = 80

        ' UM joins on F.RateUOMID and U joins on D.UOMID. The same UOM table is aliased twice so
        ' that both codes can come back in one row.
        HelpQry = " Select Distinct F.FabId ," & _
                  "T.ItemType,T.TypeId,C.Contentid,C.Content,F.ItemCode,F.GSM, " & _
                  " D.UOMID,U.UOMCode,D.Cons,F.RateUOMId,UM.UOMCode,F.Rate,D.Allow,D.Position,Source,isnull(Remarks,'') as Remarks,F.OpStock  " & _
                  " From tblFabricMst as F,tblTypeMst as T,TblContentMst as C,TblUOMmst as U,TblUOMmst as UM,tblSampleFabricDtl D  " & _
                  " Where D.FabId = F.FabId And F.TypeId = T.TypeId" & _
                  " And F.ContentId = C.ContentId And U.UOMId = D.UOMID and UM.UOMId = F.RateUOMID " & strCond

        Dim FrmM As New frmHelp
        If FrmM.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) Then FrmM.ShowDialog()
        FrmM.Dispose()

        Try
            ' Column 14 (Position) is text, so it goes through Trim with a null guard. Allow is
            ' numeric and goes through Val.
            If HelpDT.Rows.Count <> 0 Then
                SampleItemCodeRet.Ret = True
                SampleItemCodeRet.FabId = Val(HelpDT.Rows(0)(0))
                SampleItemCodeRet.Fabric = Trim(HelpDT.Rows(0).Item(1))
                SampleItemCodeRet.TypeId = Val(HelpDT.Rows(0).Item(2))
                SampleItemCodeRet.Contentid = Val(HelpDT.Rows(0).Item(3))
                SampleItemCodeRet.Composition = Trim(HelpDT.Rows(0).Item(4))
                SampleItemCodeRet.ItemCode = Trim(HelpDT.Rows(0).Item(5) & "")
                SampleItemCodeRet.GSM = Val(HelpDT.Rows(0).Item(6))
                SampleItemCodeRet.UOMID = Val(HelpDT.Rows(0)(7))
                SampleItemCodeRet.UOMCode = Trim(HelpDT.Rows(0)(8))
                SampleItemCodeRet.Cons = Val(HelpDT.Rows(0)(9))
                SampleItemCodeRet.RateUOMId = Val(HelpDT.Rows(0)(10))
                SampleItemCodeRet.RateUOMCode = Trim(HelpDT.Rows(0)(11))
                SampleItemCodeRet.Rate = Val(HelpDT.Rows(0)(12))
                SampleItemCodeRet.Allow = Val(HelpDT.Rows(0)(13))
                SampleItemCodeRet.Position = Trim(HelpDT.Rows(0).Item(14) & "")
                SampleItemCodeRet.source = Trim(HelpDT.Rows(0)(15) & "")
                SampleItemCodeRet.Remarks = Trim(HelpDT.Rows(0)(16))
                SampleItemCodeRet.OpStock = Val(HelpDT.Rows(0)(17))
            End If
        Catch ex As Exception
            SampleItemCodeRet.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Size picker over the size master. The starting column is set by the caller, and an empty
    ''' caption falls back to "Size(Master)".
    ''' </summary>
    Public Function SizeMasterHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Int64 = 1, Optional ByVal ColName As String = " Sizes ") As SizeType
        ' Three slots are set up, with Sizes in both 1 and 2, while the query returns only SizeId
        ' and Sizes. The result reads just columns 0 and 1.
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        StrColName(0) = "SizeId"
        StrColName(1) = "Sizes"
        StrColName(2) = "Sizes"

        StrColCap(0) = "SizeId"
        StrColCap(1) = ColName
        StrColCap(2) = ColName

        StrColWidth(0) = 0
        StrColWidth(1) = 220
        StrColWidth(2) = 220


        ' "Where 1=1" lets any condition be appended as " And ..." without checking whether a
        ' WHERE clause already exists.
        HelpQry = "Select SizeId,Sizes from tblSizeMst Where 1=1 "
        ' The condition goes before the ORDER BY added next, so StrCond must not carry its own
        ' ORDER BY.
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        '16-03-07
        HelpQry = HelpQry & " Order by SizeSlNo Asc"

        Dim FrmM As New frmHelp
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Size(Master)"
        ' The parentheses around FirstColumn make VB pass a copy, so even a ByRef parameter in
        ' PopulateControls cannot change the caller's variable.
        If FrmM.PopulateControls((FirstColumn), StrHelpCap, 1, Trim(strDefText), True) Then FrmM.ShowDialog()
        FrmM.Dispose()

        Try
            ' With no row, Ret is left unassigned here and the Catch only shows the error without
            ' touching Ret.
            If HelpDT.Rows.Count <> 0 Then
                SizeMasterHelp.Ret = True
                SizeMasterHelp.Sizes = Trim(HelpDT.Rows(0).Item(1))
                SizeMasterHelp.SizeId = Val(HelpDT.Rows(0).Item(0))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Factory picker over TBLGENMST, ordered by short code. It always opens on column 1 and takes
    ''' the caption from StrCaption.
    ''' </summary>
    Public Function FactoryHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal StrCaption As String = "Factory Selection") As FactoryType1
        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}
        StrColName(0) = "ACCID"
        StrColName(1) = "ACCNAME"
        StrColName(2) = "SHCODE"
        StrColName(3) = "ADDR1"
        StrColName(4) = "AREA"
        StrColName(5) = "CITY"
        StrColName(6) = "STATE"
        StrColName(7) = "COUNTRY"
        StrColName(8) = "SWIFTCODE"

        StrColCap(0) = "Factory Id"
        StrColCap(1) = "Factory Name"
        StrColCap(2) = "Short Code"
        StrColCap(3) = "Address"
        StrColCap(4) = "Area"
        StrColCap(5) = "City"
        StrColCap(6) = "State"
        StrColCap(7) = "Country"
        StrColCap(8) = "Swift Code"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100

        ' StrCond follows "WHERE 1=1", so it must start with " And" when it is not empty.
        HelpQry = " SELECT ACCID,ACCNAME,SHCODE,ADDR1,AREA,CITY,STATE,COUNTRY,SWIFTCODE   " & _
                  " FROM TBLGENMST WHERE 1=1 " & StrCond
        ' The sort is appended after StrCond, so the condition cannot add its own ORDER BY.
        HelpQry = HelpQry & " ORDER BY SHCODE ASC"

        Dim FrmM As New frmHelp
        If FrmM.PopulateControls(1, StrCaption, 1, Trim(StrDefText), True) Then FrmM.ShowDialog()
        FrmM.Dispose()
        Try
            ' Fields are read by column name instead of position, so reordering the SELECT list
            ' does not affect this mapping as long as the names stay the same.
            If HelpDT.Rows.Count <> 0 Then
                FactoryHelp.Ret = True
                FactoryHelp.FactoryId = Val(HelpDT.Rows(0).Item("ACCID"))
                ' ACCNAME has no null guard, so a factory without a name throws and ends up with
                ' Ret False through the Catch. The remaining text columns default to empty
                ' strings.
                FactoryHelp.FactoryName = Trim(HelpDT.Rows(0).Item("ACCNAME"))
                FactoryHelp.Shcode = Trim(HelpDT.Rows(0).Item("SHCODE") & "")
                FactoryHelp.Addr1 = Trim(HelpDT.Rows(0).Item("ADDR1") & "")
                FactoryHelp.Area = Trim(HelpDT.Rows(0).Item("AREA") & "")
                FactoryHelp.City = Trim(HelpDT.Rows(0).Item("CITY") & "")
                FactoryHelp.State = Trim(HelpDT.Rows(0).Item("STATE") & "")
                FactoryHelp.Country = Trim(HelpDT.Rows(0).Item("COUNTRY") & "")
                FactoryHelp.SwiftCode = Trim(HelpDT.Rows(0).Item("SWIFTCODE") & "")
            Else
                ' Here an empty result, such as a closed dialog or no rows, explicitly reports Ret
                ' False.
                FactoryHelp.Ret = False
            End If
        Catch ex As Exception
            FactoryHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Yarn picker that joins yarns to their composition, count, type and UOM masters. It opens on
    ''' column 3, and its caption comes straight from StrDefHelpName with no fallback when that is
    ''' empty.
    ''' </summary>
    Public Function Yarn_Description_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCondition As String = "") As Yarn_Type
        ' Entries are assigned out of numeric order (4 and 5 before 2 and 3), but each index still
        ' matches its position in the SELECT list.
        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}
        ' These names differ from the aliases in HelpQry (for example COMPOSITION_ID versus
        ' ContentId). The read-back below uses ordinals, so the aliases do not affect which value
        ' lands in which field.
        StrColName(0) = "COMPOSITION_ID"
        StrColName(1) = "CONTENT"
        StrColName(4) = "YARN_ID"
        StrColName(5) = "YARN_CODE"
        StrColName(2) = "YARN_TYPE_ID"
        StrColName(3) = "YARN_TYPE"
        StrColName(6) = "YARN_COUNT_ID"
        StrColName(7) = "YARN_COUNT_DESCRIPTION"
        StrColName(8) = "STOCK_QTY"
        StrColName(9) = "SOURCE"
        StrColName(10) = "RATE"
        StrColName(11) = "REORDERQTY"
        StrColName(12) = "UOM_ID"
        StrColName(13) = "UOMCode"

        StrColCap(0) = ""
        StrColCap(1) = "COMPOSITION"
        StrColCap(4) = ""
        StrColCap(5) = "YARN CODE"
        StrColCap(2) = ""
        StrColCap(3) = "YARN TYPE"
        StrColCap(6) = ""
        StrColCap(7) = "YARN COUNT"
        StrColCap(8) = "STOCK QTY"
        StrColCap(9) = "SOURCE"
        StrColCap(10) = "RATE"
        StrColCap(11) = "REORDERQTY"
        StrColCap(12) = ""
        StrColCap(13) = "UOM"

        StrColWidth(0) = 0
        StrColWidth(1) = 180
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 120
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 80
        StrColWidth(9) = 60
        StrColWidth(10) = 80
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80

        ' The WHERE clause starts with "1 = 1" inside parentheses and ends with an AND join, so
        ' StrCondition must begin with " And".
        HelpQry = " Select Y.COMPOSITION_ID as ContentId,CO.CONTENT, YT.YARN_TYPE_ID as YarnTypeId,Yarn_Type," & _
                  "Y.YARN_ID,Y.YARN_CODE, " & _
                  " YC.YARN_COUNT_ID as CountId, YARN_COUNT_DESCRIPTION, Y.STOCK_QTY,SOURCE,RATE,REORDERQTY,UOM_ID, UOM.UOMCode " & _
                  " From YARN_MST AS Y,tblContentMst AS CO,tblUOMMst AS UOM,tblYARNCOUNTMST AS YC,tblYARNTYPEMST AS YT " & _
                  "Where(1 = 1 And CO.CONTENTID = Y.COMPOSITION_ID And Y.YARN_COUNT_ID = YC.YARN_COUNT_ID) " & _
                  " AND Y.YARN_TYPE_ID = YT.YARN_TYPE_ID AND UOM.UOMID = Y.UOM_ID "
        ' StrCondition is appended as is, with no empty check. An empty string adds nothing.
        HelpQry = HelpQry & StrCondition
        '16-03-07
        HelpQry = HelpQry & " Order by Y.YARN_ID DESC"

        Dim FrmM As New frmHelp
        ' Column index 3 is the fourth SELECT column, Yarn_Type, which is passed as the starting
        ' column.
        If FrmM.PopulateControls(3, StrDefHelpName, 1, Trim(StrDefText), True) Then FrmM.ShowDialog()
        FrmM.Dispose()

        Try
            ' Ordinals 0 to 13 follow the SELECT order. Because the list is sorted by Y.YARN_ID
            ' DESC, the highest yarn id is at the top.
            If HelpDT.Rows.Count <> 0 Then
                Yarn_Description_Help.Ret = True
                Yarn_Description_Help.COMPOSITION_ID = Val(HelpDT.Rows(0)(0))
                ' Content, YARN_CODE, YARN_TYPE, the count description and UOMCode have no null
                ' guard. A DBNull in any of them throws, and Ret becomes False.
                Yarn_Description_Help.Content = Trim(HelpDT.Rows(0)(1))
                Yarn_Description_Help.YARN_ID = Val(HelpDT.Rows(0)(4))
                Yarn_Description_Help.YARN_CODE = Trim(HelpDT.Rows(0)(5))
                Yarn_Description_Help.YARN_TYPE_ID = Val(HelpDT.Rows(0)(2))
                Yarn_Description_Help.YARN_TYPE = Trim(HelpDT.Rows(0)(3))
                Yarn_Description_Help.YARN_COUNT_ID = Val(HelpDT.Rows(0)(6))
                Yarn_Description_Help.YARN_COUNT_DESCRIPTION = Trim(HelpDT.Rows(0)(7))
                Yarn_Description_Help.STOCK_QTY = Val(HelpDT.Rows(0)(8))
                Yarn_Description_Help.SOURCE = Trim(HelpDT.Rows(0)(9) & "")
                Yarn_Description_Help.RATE = Val(HelpDT.Rows(0)(10))
                Yarn_Description_Help.REORDERQTY = Val(HelpDT.Rows(0)(11))
                Yarn_Description_Help.UOM_ID = Val(HelpDT.Rows(0)(12))
                Yarn_Description_Help.UOMDesc = Trim(HelpDT.Rows(0)(13))


            Else
                ' An empty HelpDT, for example when no yarn was picked, returns Ret False,
                ' matching FactoryHelp.
                Yarn_Description_Help.Ret = False
            End If
        Catch ex As Exception
            Yarn_Description_Help.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
End Namespace
