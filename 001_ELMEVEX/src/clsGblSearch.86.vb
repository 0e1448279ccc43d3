' Each method opens a lookup dialog over one query and turns the first row it leaves behind into a
' typed result. The column arrays StrColName, StrColCap and StrColWidth and the query text HelpQry
' are class-level state that every method overwrites. They are filled before frmHelp is created.
' HelpDT is read only after the form has been disposed, so the result comes from that shared table
' and not from the form. Ret marks whether a row was taken, and a failure while copying fields
' shows the exception in a message box instead of throwing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports ADODB

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Looks up trims joined to their sample-trim rows and returns one as a TrimCodeType. blnActive
    ''' selects 'Y' or 'N' rows. strCond is pasted raw onto the end of the WHERE clause, so it must
    ''' be a SQL fragment that starts with its own " And ". When PopulateControls succeeds and
    ''' HelpDT then holds exactly one row, the dialog is skipped and that row is taken directly.
    ''' </summary>
    Public Function SampleTrimITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "C") As TrimCodeType
        Dim FrmHlp As frmHelp
        ' ReDim(18) gives indices 0 to 18. Slots 0 to 17 are filled below, one per selected
        ' column, and the name, caption and width at the same index describe the same column.
        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)

        ' Names are SQL expressions in select-list order, including the Distinct keyword on the
        ' first one and the isnull alias on Remarks.
        StrColName(0) = "Distinct T.TrimID"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItemCode"
        StrColName(3) = "ItSize"
        StrColName(4) = "ItColor"
        StrColName(5) = "ItStyle"
        StrColName(6) = "A.UOMCode"
        StrColName(7) = "S.UOMId"
        StrColName(8) = "S.Cons"
        StrColName(9) = "T.RateUOMID"
        StrColName(10) = "UM.UOMCode"
        StrColName(11) = "T.Rate"
        StrColName(12) = "S.Allow"
        StrColName(13) = "S.Source"
        StrColName(14) = "isnull(S.Remarks,'')as Remarks"
        StrColName(15) = "OpStock"
        StrColName(16) = "Active"
        StrColName(17) = "Itemtype"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Desc"
        StrColCap(2) = "Item Code"
        StrColCap(3) = "ItSize"
        StrColCap(4) = "ItColor"
        StrColCap(5) = "ItStyle"
        StrColCap(6) = "UOM Code"
        StrColCap(7) = "UOMId"
        StrColCap(8) = "Cons"
        StrColCap(9) = "RateUOMID"
        StrColCap(10) = "Rate UOM"
        StrColCap(11) = "Rate"
        StrColCap(12) = "Allow"
        StrColCap(13) = "Source"
        StrColCap(14) = "Remarks"
        StrColCap(15) = "OpStock"
        StrColCap(16) = "Active"
        StrColCap(17) = "Itemtype"

        ' A width of 0 is used for the id and flag columns (TrimID, UOMId, RateUOMID, Active,
        ' Itemtype), which are still read back into the result below.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        StrColWidth(10) = 80
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 100
        StrColWidth(14) = 80
        StrColWidth(15) = 80
        StrColWidth(16) = 0
        StrColWidth(17) = 0

        Dim TIT As TrimCodeType
        Dim strAct As String

        If blnActive Then
            strAct = "Y"
        Else
            strAct = "N"
        End If
        ' TblUOmMst is joined twice. Alias A gives the consumption unit through S.UOMId, and alias
        ' UM gives the rate unit through T.RateUOMId. A trim appears only if it has a
        ' TblSampleTrims row and both units exist.
        HelpQry = " select Distinct T.TrimID,ItemDesc,ItemCode,T.ITSize,T.ItColor,T.ItStyle,A.UOMCode,S.UOMId,S.Cons,T.RateUOMID," & _
            "UM.UOMCode,T.Rate,S.Allow,S.Source, " & _
            " isnull(S.Remarks,'')as Remarks,OpStock,Active,Itemtype" & _
            " from tblTrimMst T,TblUOmMst A,TblUOmMst UM,TblSampleTrims S   " & _
            "Where S.UOMId=A.UOMId And T.TrimId=S.Trimid And T.RateUOMId=UM.UOMId And T.Active='" & Trim(strAct) & "' " & strCond

        FrmHlp = New frmHelp
        ' IntDefCol picks the starting search column, and the default text is trimmed before it is
        ' passed in.
        If FrmHlp.PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True) Then
            If HelpDT.Rows.Count <> 1 Then
                FrmHlp.ShowDialog()
            End If
        End If
        FrmHlp.Dispose()
        Try
            ' TIT is never explicitly reset, so with zero rows it is returned with its default
            ' values, Ret False and empty fields.
            If HelpDT.Rows.Count <> 0 Then


                TIT.Ret = True

                With TIT
                    ' Fields are read by position 0 to 17, matching the select list. Size, color,
                    ' style and source have "" appended, so a NULL becomes an empty string. A NULL
                    ' in the other string columns fails the conversion and lands in the Catch.
                    .TrimID = Val(HelpDT.Rows.Item(0).Item(0))
                    .TrimDesc = Trim(HelpDT.Rows.Item(0).Item(1))
                    .ItemCode = Trim(HelpDT.Rows.Item(0).Item(2))
                    .TrimSize = Trim(HelpDT.Rows.Item(0).Item(3) & "")
                    .TrimColor = Trim(HelpDT.Rows.Item(0).Item(4) & "")
                    .TrimStyle = Trim(HelpDT.Rows.Item(0).Item(5) & "")
                    .UOM = Trim(HelpDT.Rows.Item(0).Item(6))
                    .UOMID = Val(HelpDT.Rows.Item(0).Item(7))
                    .Cons = Val(HelpDT.Rows.Item(0).Item(8))
                    .RateUOMID = Val(HelpDT.Rows.Item(0).Item(9))
                    .RateUOM = Trim(HelpDT.Rows.Item(0).Item(10))
                    .Rate = Val(HelpDT.Rows.Item(0).Item(11))
                    .Allow = Val(HelpDT.Rows.Item(0).Item(12))
                    .Source = Trim(HelpDT.Rows.Item(0).Item(13) & "")
                    .Remarks = Trim(HelpDT.Rows.Item(0).Item(14))
                    .Stock = Val(HelpDT.Rows.Item(0).Item(15))
                    .Active = Trim(HelpDT.Rows.Item(0).Item(16))
                    .Itemtype = Trim(HelpDT.Rows.Item(0).Item(17))
                End With

            End If

        Catch ex As Exception
            ' Fields copied before the failing column keep their values, so callers should check
            ' Ret before using any of them.
            TIT.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return TIT

    End Function
    '-----------------------------------------------------------------------------------------------------------------------

    Public Function YarnLotMst_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As YarnLotMaster_Type

        ' Lists every yarn lot with no filter, searching on column 1 (Lot_No). The arrays hold
        ' slots 0 to 7, but only 0 to 4 are filled. The dialog is shown whenever PopulateControls
        ' returns True, even for a single row.
        Dim FrmHlp As frmHelp
        Dim YLMT As YarnLotMaster_Type
        ReDim StrColName(7) : ReDim StrColCap(7) : ReDim StrColWidth(7)
        StrColName(0) = "Lot_Id" : StrColName(1) = "Lot_No" : StrColName(2) = "Lot_Type" : StrColName(3) = "LotTotalQty" : StrColName(4) = "LotAvailableQty"
        StrColCap(0) = "Lot ID" : StrColCap(1) = "Lot No" : StrColCap(2) = "Type" : StrColCap(3) = "TotalQty" : StrColCap(4) = "Available Qty"
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 800 : StrColWidth(3) = 100 : StrColWidth(4) = 100

        ' Available quantity is computed in SQL as in minus out. For example, Lot_In_Qty 500 and
        ' Lot_Out_Qty 120 give LotAvailableQty 380.
        HelpQry = " Select tblYarn_Lot_Master.Lot_Id,tblYarn_Lot_Master.Lot_No,tblYarn_Lot_Master.Lot_Type,tblYarn_Lot_Master.Lot_In_Qty as LotTotalQty ,(tblYarn_Lot_Master.Lot_In_Qty - tblYarn_Lot_Master.Lot_Out_Qty) as LotAvailableQty From tblYarn_Lot_Master"

        FrmHlp = New frmHelp
        If FrmHlp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FrmHlp.ShowDialog()
        End If
        FrmHlp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                YLMT.Ret = True
                YLMT.Lot_Id = Val(HelpDT.Rows.Item(0).Item(0))
                YLMT.Lot_No = Trim(HelpDT.Rows.Item(0).Item(1))
                YLMT.Lot_Type = Trim(HelpDT.Rows.Item(0).Item(2))
                YLMT.Lot_In_Qty = Val(HelpDT.Rows.Item(0).Item(3))
                YLMT.Lot_Available_Qty = Val(HelpDT.Rows.Item(0).Item(4))

            Else
                ' The Catch below does not touch Ret, so an exception after Ret was set to True
                ' returns True with only part of the fields filled.
                YLMT.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return YLMT

    End Function

    ''' <summary>
    ''' Same lookup as YarnLotMst_Help, with the owning company added. The inner join on Company_Id
    ''' drops lots whose company is missing from COMPANY_MST.
    ''' </summary>
    Public Function YarnLotMaster_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As YarnLotMaster_Type

        Dim FrmHlp As frmHelp
        Dim YLMT As YarnLotMaster_Type
        ReDim StrColName(7) : ReDim StrColCap(7) : ReDim StrColWidth(7)
        StrColName(0) = "Lot_Id" : StrColName(1) = "Lot_No" : StrColName(2) = "Lot_Type" : StrColName(3) = "LotTotalQty" : StrColName(4) = "LotAvailableQty" : StrColName(5) = "COMPANY_ID" : StrColName(6) = "COMPANY_NAME"
        StrColCap(0) = "Lot ID" : StrColCap(1) = "Lot No" : StrColCap(2) = "Type" : StrColCap(3) = "TotalQty" : StrColCap(4) = "Available Qty" : StrColCap(5) = "CompanyId" : StrColCap(6) = "Company"
        StrColWidth(0) = 0 : StrColWidth(1) = 80 : StrColWidth(2) = 800 : StrColWidth(3) = 100 : StrColWidth(4) = 100 : StrColWidth(5) = 0 : StrColWidth(6) = 100

        ' "Where 1=1" only lets the company join follow with " And". No caller condition is
        ' appended here.
        HelpQry = " Select tblYarn_Lot_Master.Lot_Id,tblYarn_Lot_Master.Lot_No,tblYarn_Lot_Master.Lot_Type,tblYarn_Lot_Master.Lot_In_Qty as LotTotalQty ,(tblYarn_Lot_Master.Lot_In_Qty - tblYarn_Lot_Master.Lot_Out_Qty) as LotAvailableQty ,COMPANY_MST.COMPANY_ID,COMPANY_MST.COMPANY_NAME From COMPANY_MST,tblYarn_Lot_Master Where 1=1  And COMPANY_MST.COMPANY_ID = tblYarn_Lot_Master.Company_Id"

        FrmHlp = New frmHelp
        If FrmHlp.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then
            FrmHlp.ShowDialog()
        End If
        FrmHlp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                YLMT.Ret = True
                YLMT.Lot_Id = Val(HelpDT.Rows.Item(0).Item(0))
                YLMT.Lot_No = Trim(HelpDT.Rows.Item(0).Item(1))
                YLMT.Lot_Type = Trim(HelpDT.Rows.Item(0).Item(2))
                YLMT.Lot_In_Qty = Val(HelpDT.Rows.Item(0).Item(3))
                YLMT.Lot_Available_Qty = Val(HelpDT.Rows.Item(0).Item(4))
                ' COMPANY_ID is hidden in the grid (width 0) but still returned so the caller gets
                ' the key along with the name.
                YLMT.COMPANY_ID = Val(HelpDT.Rows.Item(0).Item(5))
                YLMT.COMPANY_NAME = Trim(HelpDT.Rows.Item(0).Item(6))

            Else
                YLMT.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return YLMT

    End Function
    '-----------------------------------------------------------------------------------------------------------------------
    Public Structure ColorCode
        ''' <summary>
        ''' Ret is True only when a row was taken from HelpDT. Otherwise it keeps its default False.
        ''' </summary>
        Dim Ret As Boolean
        Dim ColorId As Integer
        Dim ColorCode As String
        Dim ColorDesc As String
    End Structure

    ''' <summary>
    ''' Looks up a color from TblColorMst ordered by ColorCode, searching first on column 1 by
    ''' default. Unlike the other lookups, it reads the result by column name instead of by
    ''' position.
    ''' </summary>
    Public Function ColorDescHelp(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 1) As ColorCode
        Dim FrmHlp As frmHelp
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        Dim M As ColorCode, StrQry As String = ""
        StrColName(0) = "ColorId"
        StrColName(1) = "ColorCode"
        StrColName(2) = "ColorDesc"

        StrColCap(0) = "Color Id"
        StrColCap(1) = "Color Code"
        StrColCap(2) = "Clor Description"

        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 200

        HelpQry = " select ColorId,ColorCode,ColorDesc from TblColorMst Order By ColorCode  "

        FrmHlp = New frmHelp

        If FrmHlp.PopulateControls(IntDefCol, "Color Master", 1, Trim(strDefText), True) Then
            FrmHlp.ShowDialog()
        End If
        FrmHlp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                M.Ret = True
                ' Reading by name ties these lines to the column names in the query, so renaming a
                ' column there breaks the lookup and sends it to the Catch.
                M.ColorId = Val(HelpDT.Rows.Item(0).Item("ColorId"))
                M.ColorCode = Trim(HelpDT.Rows.Item(0).Item("ColorCode"))
                M.ColorDesc = Trim(HelpDT.Rows.Item(0).Item("ColorDesc"))


            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Return M

    End Function

    ''' <summary>
    ''' Looks up fabrics with their type, content and two units. SearchBy becomes the starting
    ''' search column, and strCond is appended to the WHERE clause before the ORDER BY.
    ''' </summary>
    Public Function ItemCodeRet(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnActive As Boolean = True, Optional ByVal SearchBy As Integer = 1, Optional ByVal strType As String = "O") As ItemCodeType
        Dim FrmHlp As frmHelp
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)
        Dim fb As ItemCodeType
        StrColName(0) = "F.FabId"
        StrColName(1) = "T.ItemType"
        StrColName(2) = "T.TypeId"
        StrColName(3) = "C.Content"
        StrColName(4) = "C.Contentid"
        StrColName(5) = "F.ItemCode"
        StrColName(6) = "F.GSM"
        StrColName(7) = "F.Rate"
        StrColName(8) = "F.OpStock"
        StrColName(9) = "F.RateUOMId"
        StrColName(10) = "UM.UOMCode"
        StrColName(11) = "F.UOMID"
        StrColName(12) = "U.UOMCode"

        StrColCap(0) = "FabId"
        StrColCap(1) = "Fabric"
        StrColCap(2) = "TypeId"
        StrColCap(3) = "Contentid"
        StrColCap(4) = "Composition"
        StrColCap(5) = "ItemCode"
        StrColCap(6) = "GSM"
        StrColCap(7) = "Rate"
        StrColCap(8) = "OpStock"
        StrColCap(9) = "RateUOMId"
        StrColCap(10) = "RateUOMCode"
        StrColCap(11) = "UOMID"
        StrColCap(12) = "UOMCode"

        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 100

        Dim strAct As String

        ' TblUOMmst is joined twice. Alias U is the stock unit through F.UOMID, and alias UM is
        ' the rate unit through F.RateUOMId. Ordering by FabId Desc lists the highest ids first.
        HelpQry = " Select F.FabId ,T.ItemType as Fabric,T.TypeId,C.Contentid,C.Content as Composition,F.ItemCode,F.GSM,F.Rate,F.OpStock, " & _
                " F.RateUOMId as RateUOM,UM.UOMCode as RateUOMCode,F.UOMID as UOM,U.UOMCode as UOMCode  " & _
                " From tblFabricMst as F,tblTypeMst as T,TblContentMst as C,TblUOMmst as U, TblUOMmst as UM " & _
                " Where 1=1 and F.TypeId=T.TypeId and F.ContentId=C.ContentId and U.UOMId=F.UOMID   " & _
                " and UM.UOMId=F.RateUOMId  " & strCond & " order By F.FabId Desc"

        FrmHlp = New frmHelp
        If FrmHlp.PopulateControls(SearchBy, "Fabric Master", 1, Trim(strDefText), True) Then
            FrmHlp.ShowDialog()
        End If
        FrmHlp.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                fb.Ret = True
                ' Positions follow the select list: 3 is Contentid and 4 is Composition. ItemCode
                ' alone has "" appended, so it is the only string field here that tolerates a
                ' NULL.
                fb.FabId = Val(HelpDT.Rows.Item(0).Item(0))
                fb.Fabric = Trim(HelpDT.Rows.Item(0).Item(1))
                fb.TypeId = Val(HelpDT.Rows.Item(0).Item(2))
                fb.Contentid = Val(HelpDT.Rows.Item(0).Item(3))
                fb.Composition = Trim(HelpDT.Rows.Item(0).Item(4))
                fb.ItemCode = Trim(HelpDT.Rows.Item(0).Item(5) & "")
                fb.GSM = Val(HelpDT.Rows.Item(0).Item(6))
                fb.Rate = Val(HelpDT.Rows.Item(0).Item(7))
                fb.OpStock = Val(HelpDT.Rows.Item(0).Item(8))
                fb.RateUOMId = Val(HelpDT.Rows.Item(0).Item(9))
                fb.RateUOMCode = Trim(HelpDT.Rows.Item(0).Item(10))
                fb.UOMID = Val(HelpDT.Rows.Item(0).Item(11))
                fb.UOMCode = Trim(HelpDT.Rows.Item(0).Item(12))
            End If
        Catch ex As Exception
            ' On a conversion failure Ret becomes False, but any fields already copied stay in fb.
            fb.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return fb
    End Function

End Class
End Namespace
