' Each public method opens a lookup dialog and returns what the user picked. Before creating the
' form, a method fills the shared column arrays StrColName, StrColCap and StrColWidth and sets the
' SQL text in HelpQry. It then calls PopulateControls, shows the dialog modally only when that
' call returns True, and disposes the form. After that it reads the shared HelpDT table: most
' methods map its first row into a small result structure, while the multi-select and parameter
' lookups return every row.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Returns the first selected instruction text, with ret True. When HelpDT has no rows, ret is
    ''' False.
    ''' </summary>
    Public Function InsHelp() As Instruction
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "Ins"
        StrColCap(0) = "Instruction"
        StrColWidth(0) = 200
        ' The query aliases Ins1 as ins, and DataTable column lookup ignores case, so the "Ins"
        ' column name used below finds it. The len test leaves blank instructions out of the list.
        HelpQry = "Select Distinct Ins1 as ins from tblInsDtl Where len(ins1)<>0"
        Dim Ins As Instruction
        Dim HlpFrm As New frmHelp

        If HlpFrm.PopulateControls(0, "Instruction Help", 1, "", True) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Rows(0).Item("Ins") is read by column name, so it depends on the alias in
                ' HelpQry.
                Ins.Inst = HelpDT.Rows(0).Item("Ins")
                Ins.ret = True
            Else
                Ins.ret = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ins
    End Function

    ''' <summary>
    ''' Both parameter values are stored upper-cased. HelpDT is created here so that the Rows.Count
    ''' checks in every method have a table to test even before any dialog has run.
    ''' </summary>
    Public Sub New()
        CheckSingleProduct = UCase(gblParameterValue("SingleProductHlp", gblCompDet.CompanyId, gblBranchId))
        CheckProductCodeRequired = UCase(gblParameterValue("ProductCodeRequired", gblCompDet.CompanyId, gblBranchId))
        HelpDT = New DataTable
    End Sub
    ''' <summary>
    ''' Multi-select form of GeneralDistinctHelp. It returns the first column of every row left in
    ''' HelpDT, in row order.
    ''' </summary>
    Public Function GeneralDistinctHelpMulti(ByVal StrFldName As String, ByVal StrFldCaption As String, ByVal StrTblName As String, Optional ByVal StrGCond As String = "", Optional ByVal StrGDefText As String = "") As GeneralDistinctHlpMulti
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = StrFldName
        StrColCap(0) = StrFldCaption
        StrColWidth(0) = 520
        ' For StrFldName "City" and StrGCond "Active=1", the WHERE becomes "Active=1 and
        ' Len(City)>0". An empty condition gives "Len(City)>0" on its own, so the caller's
        ' condition must not start with "and".
        If Len(StrGCond) > 0 Then
            StrGCond = StrGCond + " and Len(" + StrFldName + ")>0"
        Else
            StrGCond = StrGCond + " Len(" + StrFldName + ")>0"
        End If

        HelpQry = "Select Distinct " + StrFldName + " From " + StrTblName + " Where " + StrGCond + "  Order by " + StrFldName
        Dim HlpFrm As New frmHelpmulti

        If HlpFrm.PopulateControls(0, StrFldCaption + " Selection ", 1, StrGDefText) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' RetVal is sized to the row count. Ret is only set True inside the loop, so it
                ' stays at its default when nothing was picked.
                ReDim GeneralDistinctHelpMulti.RetVal(HelpDT.Rows.Count - 1)
                For J As Integer = 0 To HelpDT.Rows.Count - 1
                    GeneralDistinctHelpMulti.RetVal(J) = HelpDT.Rows(J).Item(0).ToString
                    GeneralDistinctHelpMulti.Ret = True

                Next
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Single-select distinct lookup. Unlike the multi version, the caller's condition may be given
    ''' with or without a leading "and".
    ''' </summary>
    Public Function GeneralDistinctHelp(ByVal StrFldName As String, ByVal StrFldCaption As String, ByVal StrTblName As String, Optional ByVal StrGCond As String = "", Optional ByVal StrDText As String = "") As GeneralDistinctHlp
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = StrFldName
        StrColCap(0) = StrFldCaption
        StrColWidth(0) = 520
        ' A condition such as "Active=1" becomes " and Active=1", while " and Active=1" is left as
        ' it is. Both forms then follow "Where 1=1" in the query.
        If Len(Trim(StrGCond)) > 0 Then
            If LCase(Left(Trim(StrGCond), 3)) <> "and" Then
                StrGCond = " and " & StrGCond
            End If

        End If

        ' Both branches append the same non-empty test. For "City" the full WHERE reads "1=1   and
        ' Active=1 and Len(City)>0".
        If Len(StrGCond) > 0 Then
            StrGCond = StrGCond + " and Len(" + StrFldName + ")>0"
        Else
            StrGCond = StrGCond + " and Len(" + StrFldName + ")>0"
        End If

        HelpQry = "Select Distinct " + StrFldName + " From " + StrTblName + " Where 1=1  " + StrGCond + "  Order by " + StrFldName
        Dim HlpFrm As New frmHelp

        If HlpFrm.PopulateControls(0, StrFldCaption + " Selection ", 1, Trim(StrDText), True) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GeneralDistinctHelp.RetVal = HelpDT.Rows(0).Item(0).ToString
                GeneralDistinctHelp.Ret = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' StrFld is the raw select list, for example a name column and an id column. The name ends up
    ''' as RetVal and the second column becomes a Long RetValID.
    ''' </summary>
    Public Function GeneralDistinctHelpID(ByVal HlpName As String, ByVal StrFld As String, ByVal StrFldName() As String, ByVal StrFldCaption() As String, ByVal StrTblName As String, Optional ByVal StrGCond As String = "", Optional ByVal StrGDefText As String = "") As GeneralDistinctHlp
        ReDim StrColName(UBound(StrFldName))
        ReDim StrColCap(UBound(StrFldCaption))
        ReDim StrColWidth(2)
        ' Assigning the caller's arrays replaces the ones just ReDim'd, so the column names and
        ' captions are the caller's own array objects.
        StrColName = StrFldName
        StrColCap = StrFldCaption
        StrColWidth(0) = 520
        ' A width of 0 keeps the id column out of view while it is still returned in HelpDT.
        StrColWidth(1) = 0
        If Len(Trim(StrGCond)) > 0 Then
            HelpQry = "Select Distinct " + StrFld + " From " + StrTblName + " Where " + StrGCond + "  Order by " + StrFld
        Else
            HelpQry = "Select Distinct " + StrFld + " From " + StrTblName + "  Order by " + StrFld
        End If

        Dim HlpFrm As New frmHelp

        If HlpFrm.PopulateControls(0, HlpName + " Selection ", 1, Trim(StrGDefText), True) Then

            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                GeneralDistinctHelpID.RetVal = HelpDT.Rows(0).Item(0).ToString
                ' If the second column is not numeric, CLng throws before Ret is set. The catch
                ' then shows the message and returns with RetVal filled but Ret still False.
                GeneralDistinctHelpID.RetValID = CLng(HelpDT.Rows(0).Item(1).ToString)
                GeneralDistinctHelpID.Ret = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Lists purchase units and returns the chosen id, type and a display name built from the unit
    ''' name and short code.
    ''' </summary>
    Public Function FabPurUnit(Optional ByVal StrDefText As String = "") As FabPurUnitType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "TypeID"
        StrColName(1) = "UnitName"
        StrColName(2) = "Type"
        StrColName(3) = "Shcode"
        StrColCap(0) = "TypeId"
        StrColCap(1) = "Unit Name"
        StrColCap(2) = "Type"
        StrColCap(3) = "ShCode"
        ' TypeID and Type have zero width, so they are carried in the row but not shown.
        StrColWidth(0) = 0
        StrColWidth(1) = 450
        StrColWidth(2) = 0
        StrColWidth(3) = 50
        Dim StrSerCond As String
        StrSerCond = StrSerCond & " Where 1=1 "
        HelpQry = " Select TypeID,UnitName,Type,ShCode From  KPurchaseUnit  Order by UnitName"
        Dim HlpFrm As New frmHelp

        If HlpFrm.PopulateControls(1, "Goods Deliver Help", 1, Trim(StrDefText), True) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabPurUnit.Ret = True
                FabPurUnit.TypeId = Val(HelpDT.Rows(0).Item(0))
                ' For a unit "Metre" with short code "MTR", UnitName becomes "Metre-MTR".
                FabPurUnit.UnitName = Trim(HelpDT.Rows(0).Item(1)) + "-" + Trim(HelpDT.Rows(0).Item(3))
                FabPurUnit.Type = Trim(HelpDT.Rows(0).Item(2))
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Follows the same row mapping as FabPurUnit but with "Supplier Help" captions. UnitName is
    ''' returned without the short code.
    ''' </summary>
    Public Function FabSuppHelp(Optional ByVal StrDefText As String = "") As FabPurUnitType
        ReDim StrColName(3)
        ReDim StrColCap(3)
        ReDim StrColWidth(3)
        StrColName(0) = "TypeID"
        StrColName(1) = "UnitName"
        StrColName(2) = "Type"
        StrColName(3) = "Shcode"
        StrColCap(0) = "TypeId"
        StrColCap(1) = "Supplier Name"
        StrColCap(2) = "Type"
        StrColCap(3) = "ShCode"
        StrColWidth(0) = 0
        StrColWidth(1) = 425
        StrColWidth(2) = 0
        StrColWidth(3) = 50
        Dim StrSerCond As String
        StrSerCond = StrSerCond & " Where 1=1 "
        HelpQry = " Select TypeID,UnitName,Type,ShCode From  KPurchaseUnit  Order by UnitName"
        Dim HlpFrm As New frmHelp

        If HlpFrm.PopulateControls(1, "Supplier Help", 1, Trim(StrDefText), True) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabSuppHelp.Ret = True
                FabSuppHelp.TypeId = Val(HelpDT.Rows(0).Item(0))
                FabSuppHelp.UnitName = Trim(HelpDT.Rows(0).Item(1))
                FabSuppHelp.Type = Trim(HelpDT.Rows(0).Item(2))
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' strProcessID is a comma-separated id list to leave out. StrSerCond is appended to the WHERE
    ''' clause unchanged, so it must start with its own "And".
    ''' </summary>
    Public Function ProdProcessHelp(Optional ByVal StrDefText As String = "", Optional ByVal strProcessID As String = "", Optional ByVal StrSerCond As String = "") As ProdProcessType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)
        StrColName(0) = "ProdProcessID"
        StrColName(1) = "ProdName"
        StrColName(2) = "ProdPurchase"
        StrColCap(0) = "Process Id"
        StrColCap(1) = "Production Name"
        StrColCap(2) = "ProdPurchase"
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        StrColWidth(2) = 0
        Dim strprods As String
        ' For strProcessID "3,5", the query gets " And ProdProcessId Not in (3,5)". Appending to
        ' the unassigned strprods works because concatenating Nothing yields the other operand.
        If Trim(strProcessID) <> "" Then
            strprods = strprods & " And ProdProcessId Not in (" + Trim(strProcessID) + ")"
        End If
        strprods = strprods & StrSerCond

        HelpQry = " Select ProdProcessId, ProdName,ProdPurchase From  tblProdProcessMst  Where 1=1 " & strprods & " Order by ProdProcessID "
        Dim HlpFrm As New frmHelp

        If HlpFrm.PopulateControls(1, "Production  Process Help", 1, Trim(StrDefText), True) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ProdProcessHelp.Ret = True
                ProdProcessHelp.ProdProcessId = Val(HelpDT.Rows(0).Item(0))
                ProdProcessHelp.ProdName = Trim(HelpDT.Rows(0).Item(1))
                ProdProcessHelp.ProdPurchase = Trim(HelpDT.Rows(0).Item(2))
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Returns HelpDT itself, the same table object this class keeps, when it has rows. Otherwise
    ''' the function returns Nothing.
    ''' </summary>
    Public Function ParameterHelp(Optional ByVal strDefText As String = "") As DataTable
        ReDim StrColName(5)
        ReDim StrColCap(5)
        ReDim StrColWidth(5)
        StrColName(0) = "CompanyId"
        StrColCap(0) = "Company Id"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 80

        HelpQry = " Select CompanyId From tblParameter Order by CompanyId Desc"
        Dim HlpFrm As New frmHelp

        If HlpFrm.PopulateControls(1, "Parameters  Details", 1, Trim(strDefText), True) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ParameterHelp = HelpDT
                Exit Function
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Parameters Details")
            Exit Function

        End Try

    End Function
    ''' <summary>
    ''' Lists goods receipts joined to their purchase order and vendor. StrCond is appended after
    ''' the join conditions, so it must start with "And".
    ''' </summary>
    Public Function OthGRHelp(ByVal DefText As String, ByVal StrCond As String) As OthGRType
        ReDim StrColName(13)
        ReDim StrColCap(13)
        ReDim StrColWidth(13)
        StrColName(0) = "RecsNo"
        StrColName(1) = "RecNO"
        StrColName(2) = "RecDt"
        StrColName(3) = "DcDt"
        StrColName(4) = "Vendor"
        StrColName(5) = "VendorId"
        StrColName(6) = "DCNO"
        StrColName(7) = "Remarks"
        StrColName(8) = "PONO"
        StrColName(9) = "PurNo"

        StrColCap(0) = "GR No"
        StrColCap(1) = "RecNO"

        StrColCap(2) = "RecDt"
        StrColCap(3) = "DcDt"
        StrColCap(4) = "Vendor"
        StrColCap(5) = "VendorID"
        StrColCap(6) = "DCNO"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "PONO"
        StrColCap(9) = "PurNo"

        StrColWidth(0) = 100
        StrColWidth(1) = 0

        StrColWidth(2) = 150
        StrColWidth(3) = 200
        ' The InStr search uses text comparison, which ignores case. When StrCond already filters
        ' on G.AccID, the Vendor column is hidden because it would show a single vendor.
        If InStr(LCase(StrCond), "G.Accid", CompareMethod.Text) > 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 200
        End If

        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        ' Style 103 formats the dates as dd/mm/yyyy text. RecDt and DcDt therefore come back as
        ' strings, not dates.
        HelpQry = " Select Distinct H.RecsNo,H.RecNo,convert(char(10),H.RecDt,103) as RecDt,convert(char(10),H.dcDt,103) as DcDt, " & _
                    " G.AccName as Vendor,G.AccID as VendorID,H.DCNO,H.Remarks,H.PONO,P.PurNo " & _
                    " from tblGenMst G,tblTrimRecHdr H,tblTrimPurHdr P  Where G.AccID=P.VendorID And P.PONO=H.PONO " & StrCond & " Order by H.RecNo Desc "
        Dim HlpFrm As New frmHelp
        If HlpFrm.PopulateControls(0, "Others Receipt Help", 1, Trim(DefText), True) Then
            HlpFrm.ShowDialog()
        End If
        HlpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                OthGRHelp.Ret = True
                OthGRHelp.Recsno = Val(HelpDT.Rows(0).Item("RecsNo"))
                OthGRHelp.RecNo = Val(HelpDT.Rows(0).Item("RecNO"))
                OthGRHelp.PONO = Val(HelpDT.Rows(0).Item("PONO"))
                ' Appending "" turns a DBNull DcDt, DcNo or Remarks into an empty string before
                ' Trim. The other text fields have no such guard, so a null there ends in the
                ' catch block.
                OthGRHelp.DcDt = Trim(HelpDT.Rows(0).Item("DcDt") & "")
                OthGRHelp.RecDt = Trim(HelpDT.Rows(0).Item("RecDt"))
                OthGRHelp.Vendor = Trim(HelpDT.Rows(0).Item("Vendor"))
                OthGRHelp.VendorId = Val(HelpDT.Rows(0).Item("VendorId"))
                OthGRHelp.DcNo = Trim(HelpDT.Rows(0).Item("DcNo") & "")
                OthGRHelp.Remarks = Trim(HelpDT.Rows(0).Item("Remarks") & "")
                OthGRHelp.PurNo = Trim(HelpDT.Rows(0).Item("PurNo"))
            End If
        Catch ex As Exception
            ' Fields assigned before the failing one keep their values, but Ret is forced False so
            ' callers can ignore the partial result.
            OthGRHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

End Class
End Namespace
