' Offers three lookups over the trim master, each opening the frmHelp picker and returning one
' chosen row as a TrimCodeType. Every method follows the same order: fill the shared StrColName,
' StrColCap and StrColWidth arrays, build the SQL into HelpQry, open frmHelp, then copy the first
' row of HelpDT into the result. That order matters because frmHelp reads the column arrays and
' HelpQry when it populates, and HelpDT holds the selection afterwards. The three differ only in
' which tables they join and the column order of their SELECT.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class clsGblSearch


    ''' <summary>
    ''' Lists active or inactive trims joined with their type and two unit-of-measure lookups, and
    ''' returns the picked trim. The positions read from HelpDT must match the SELECT column order
    ''' exactly, so a column added to the query must be added at the same index in all three arrays
    ''' and in the copy block below.
    ''' </summary>
    Public Function TrimITemCodee(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "M") As TrimCodeType
        Dim Temp As String
        Dim OBJFRMHELP As frmHelp

        ' The arrays are shared members of the class, so each call resizes and refills them;
        ' leftovers from a previous lookup with a different column count are discarded here.
        ReDim StrColName(16)
        ReDim StrColCap(16)
        ReDim StrColWidth(16)

        StrColName(0) = "T.TrimID"
        StrColName(1) = "Itemtype"
        StrColName(2) = "ItemDesc"
        StrColName(3) = "ItemCode"
        StrColName(4) = "ItSize"
        StrColName(5) = "ItColor"
        StrColName(6) = "ItStyle"
        StrColName(7) = "UOM"
        StrColName(8) = "UOMId"
        StrColName(9) = "Rate"
        StrColName(10) = "RateUOM"
        StrColName(11) = "RateUOMID"
        StrColName(12) = "OpStock"
        StrColName(13) = "Active"
        StrColName(14) = "Currency"
        StrColName(15) = "TypeId"
        StrColName(16) = "StockQty"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Itemtype"
        StrColCap(2) = "Item Desc"
        StrColCap(3) = "Item Code"
        StrColCap(4) = "ItSize"
        StrColCap(5) = "ItColor"
        StrColCap(6) = "ItStyle"
        StrColCap(7) = "UOM"
        StrColCap(8) = "UOMId"
        StrColCap(9) = "Rate"
        StrColCap(10) = "RateUOM"
        StrColCap(11) = "RateUOMID"
        StrColCap(12) = "OpStock"
        StrColCap(13) = "Active"
        StrColCap(14) = "Currency"
        StrColCap(15) = "TypeId"
        StrColCap(16) = "StockQty"

        ' Identifier columns such as TrimID, UOMId, RateUOMID, Active, TypeId and StockQty get
        ' width 0 but are still selected, because the copy block below needs them.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 280
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 80
        StrColWidth(11) = 0
        StrColWidth(12) = 80
        StrColWidth(13) = 0
        StrColWidth(14) = 80
        StrColWidth(15) = 0
        StrColWidth(16) = 0

        ' The flag maps to an exact match on T.Active, so False lists only rows marked N, not
        ' every row.
        If blnActive = True Then
            Temp = "Y"
        Else
            Temp = "N"
        End If

        ' Only "M" builds a query; any other StrHType leaves HelpQry as the previous lookup set
        ' it.
        Select Case StrHType
            Case "M"
                ' TblUOmMst is joined twice: alias A resolves the stock unit and alias B the rate
                ' unit, giving two UOMCode columns at positions 7 and 10. strCond is pasted
                ' straight after the Active test, so a caller must begin it with a connector such
                ' as " And "; an empty string adds no filter.
                HelpQry = " select T.TrimID,TM.Itemtype,ItemDesc,ItemCode,ItSize,ItColor," & _
                "ItStyle,A.UOMCode,A.UOMId,Rate,b.UOMCode,RateUOMID, " & _
                " OpStock,T.Active,Currency,TM.TypeId,StockQty from tblTrimMst T,TblUOmMst A,TblUOmMst B,tblTypeMst TM  " & _
                " Where T.UOMId=A.UOMId And T.RateUOMId=B.UOMId and T.TypeID=TM.TypeID And T.Active= '" & Trim(Temp) & "' " & strCond & _
                " Order By T.TrimID Desc"
        End Select

        ' A fresh form is created per call and disposed below, so no dialog state carries over
        ' between lookups.
        OBJFRMHELP = New frmHelp
        If OBJFRMHELP.PopulateControls(1, "Trim Master", 1, Trim(strDefText), True) = True Then
            ' When the search yields exactly one row, the dialog is skipped and that row is taken
            ' at once; zero or several rows show the dialog so the user can choose.
            If HelpDT.Rows.Count <> 1 Then
                OBJFRMHELP.ShowDialog()
            End If
        End If
        ' HelpDT is read after the form is disposed, so it is not owned by the form and keeps the
        ' last result.
        OBJFRMHELP.Dispose()

        Try
            ' An empty HelpDT leaves every field at its default and Ret unset, which callers can
            ' test to detect that nothing was chosen.
            If HelpDT.Rows.Count <> 0 Then
                ' Val parses the leading number and ignores the rest, so "3kg" gives 3 and text
                ' without digits gives 0.
                TrimITemCodee.TrimID = Val(HelpDT.Rows(0).Item(0))
                ' Concatenating with "" turns a DBNull cell into an empty string before Trim, so
                ' null text columns come back as "".
                TrimITemCodee.Itemtype = Trim(HelpDT.Rows(0).Item(1) & "")
                TrimITemCodee.TrimDesc = Trim(HelpDT.Rows(0).Item(2) & "")
                TrimITemCodee.ItemCode = Trim(HelpDT.Rows(0).Item(3) & "")
                TrimITemCodee.TrimSize = Trim(HelpDT.Rows(0).Item(4) & "")
                TrimITemCodee.TrimColor = Trim(HelpDT.Rows(0).Item(5) & "")
                TrimITemCodee.TrimStyle = Trim(HelpDT.Rows(0).Item(6) & "")
                TrimITemCodee.UOM = Trim(HelpDT.Rows(0).Item(7) & "")
                TrimITemCodee.UOMID = Val(HelpDT.Rows(0).Item(8))
                TrimITemCodee.Rate = Val(HelpDT.Rows(0).Item(9))
                TrimITemCodee.RateUOM = Trim(HelpDT.Rows(0).Item(10) & "")
                TrimITemCodee.RateUOMID = Val(HelpDT.Rows(0).Item(11))
                TrimITemCodee.Stock = Val(HelpDT.Rows(0).Item(12))
                TrimITemCodee.Active = Trim(HelpDT.Rows(0).Item(13) & "")
                TrimITemCodee.Currency = Trim(HelpDT.Rows(0).Item(14) & "")
                TrimITemCodee.TypeID = Val(HelpDT.Rows(0).Item(15))
                TrimITemCodee.StockQty = Val(HelpDT.Rows(0).Item(16))
                ' Ret is set only after every field has been copied, so an exception part-way
                ' through leaves it unset.
                TrimITemCodee.Ret = True
            End If
        Catch e As Exception
            ' Errors are shown to the user and swallowed; the function still returns whatever
            ' fields were filled before the failure.
            MsgBox(e.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Same lookup as TrimITemCodee but limited to trims that appear in a basic trim template, also
    ''' returning the template's consumption. The SELECT order differs: Itemtype moves from position
    ''' 1 to 14, so Item(1) here is the description, not the type.
    ''' </summary>
    Public Function TrimITemCodeewithBasicTrims(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "M") As TrimCodeType
        Dim Temp As String
        Dim OBJFRMHELP As frmHelp

        ' The arrays are sized for indexes 0 to 17, one more than the seventeen columns filled
        ' below.
        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)

        StrColName(0) = "T.TrimID"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItemCode"
        StrColName(3) = "ItSize"
        StrColName(4) = "ItColor"
        StrColName(5) = "ItStyle"
        StrColName(6) = "UOM"
        StrColName(7) = "UOMId"
        StrColName(8) = "Rate"
        StrColName(9) = "RateUOM"
        StrColName(10) = "RateUOMID"
        StrColName(11) = "OpStock"
        StrColName(12) = "Active"
        StrColName(13) = "Currency"
        StrColName(14) = "Itemtype"
        StrColName(15) = "TypeId"
        StrColName(16) = "Consumption"

        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Desc"
        StrColCap(2) = "Item Code"
        StrColCap(3) = "ItSize"
        StrColCap(4) = "ItColor"
        StrColCap(5) = "ItStyle"
        StrColCap(6) = "UOM"
        StrColCap(7) = "UOMId"
        StrColCap(8) = "Rate"
        StrColCap(9) = "RateUOM"
        StrColCap(10) = "RateUOMID"
        StrColCap(11) = "OpStock"
        StrColCap(12) = "Active"
        StrColCap(13) = "Currency"
        StrColCap(14) = "Itemtype"
        StrColCap(15) = "TypeId"
        StrColCap(16) = "Consumption"

        StrColWidth(0) = 0
        StrColWidth(1) = 280
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 0
        StrColWidth(13) = 80
        StrColWidth(14) = 100
        StrColWidth(15) = 0
        StrColWidth(16) = 0

        If blnActive = True Then
            Temp = "Y"
        Else
            Temp = "N"
        End If

        ' As in TrimITemCodee, only "M" builds a query.
        Select Case StrHType
            Case "M"
                ' The inner join through tblBasicTrim_Template_Detail returns one row per template
                ' detail line, so a trim used in two templates is listed twice. Currency and
                ' Consumption come from that detail row, not from the trim master.
                HelpQry = " select T.TrimID,ItemDesc,ItemCode,ItSize,ItColor," & _
                "ItStyle,A.UOMCode,A.UOMId,T.Rate,b.UOMCode as RateUOM,RateUOMID, " & _
                " OpStock,T.Active,TD.Currency,TM.Itemtype,TM.TypeId,Consumption from tblTrimMst T,TblUOmMst A,TblUOmMst B,tblTypeMst TM,  " & _
                " tblBasicTrim_Template as TH,tblBasicTrim_Template_Detail as TD   " & _
                " Where TH.Basic_Trim_Template_id=TD.Basic_Trim_Template_id and TD.TrimId=T.TrimId and  " & _
                "   T.UOMId=A.UOMId And T.RateUOMId=B.UOMId and T.TypeID=TM.TypeID And T.Active= '" & Trim(Temp) & "' " & strCond & _
                " Order By T.TrimID Desc"
        End Select

        OBJFRMHELP = New frmHelp
        ' The first argument is 2 here, against 1 in TrimITemCodee; the other arguments are the
        ' same.
        If OBJFRMHELP.PopulateControls(2, "Trim Master", 1, Trim(strDefText), True) = True Then
            If HelpDT.Rows.Count <> 1 Then
                OBJFRMHELP.ShowDialog()
            End If
        End If
        OBJFRMHELP.Dispose()

        Try
            ' Positions follow this method's own SELECT, so the indexes below must not be copied
            ' from the other lookups.
            If HelpDT.Rows.Count <> 0 Then
                TrimITemCodeewithBasicTrims.TrimID = Val(HelpDT.Rows(0).Item(0))
                TrimITemCodeewithBasicTrims.TrimDesc = Trim(HelpDT.Rows(0).Item(1) & "")
                TrimITemCodeewithBasicTrims.ItemCode = Trim(HelpDT.Rows(0).Item(2) & "")
                TrimITemCodeewithBasicTrims.TrimSize = Trim(HelpDT.Rows(0).Item(3) & "")
                TrimITemCodeewithBasicTrims.TrimColor = Trim(HelpDT.Rows(0).Item(4) & "")
                TrimITemCodeewithBasicTrims.TrimStyle = Trim(HelpDT.Rows(0).Item(5) & "")
                TrimITemCodeewithBasicTrims.UOM = Trim(HelpDT.Rows(0).Item(6) & "")
                TrimITemCodeewithBasicTrims.UOMID = Val(HelpDT.Rows(0).Item(7))
                TrimITemCodeewithBasicTrims.Rate = Val(HelpDT.Rows(0).Item(8))
                TrimITemCodeewithBasicTrims.RateUOM = Trim(HelpDT.Rows(0).Item(9) & "")
                TrimITemCodeewithBasicTrims.RateUOMID = Val(HelpDT.Rows(0).Item(10))
                TrimITemCodeewithBasicTrims.Stock = Val(HelpDT.Rows(0).Item(11))
                TrimITemCodeewithBasicTrims.Active = Trim(HelpDT.Rows(0).Item(12) & "")
                TrimITemCodeewithBasicTrims.Currency = Trim(HelpDT.Rows(0).Item(13) & "")
                ' Itemtype is read from position 14 because the query lists TM.Itemtype after
                ' TD.Currency.
                TrimITemCodeewithBasicTrims.Itemtype = Trim(HelpDT.Rows(0).Item(14) & "")
                TrimITemCodeewithBasicTrims.TypeID = Val(HelpDT.Rows(0).Item(15))
                ' Consumption is numeric, so Val applies; an unparsable value yields 0.
                TrimITemCodeewithBasicTrims.Consumption = Val(HelpDT.Rows(0).Item(16))
                TrimITemCodeewithBasicTrims.Ret = True
            End If
        Catch e As Exception
            MsgBox(e.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Lists trims that have pre-cost detail lines, returning the consumption, rate, currency,
    ''' source and remarks stored on that cost line instead of the master's own rate. Unlike the
    ''' other two, it passes the caller's IntDefCol to frmHelp and always builds its query
    ''' regardless of StrHType.
    ''' </summary>
    Public Function CostTrimITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "C") As TrimCodeType
        Dim Temp As String
        Dim OBJFRMHELP As frmHelp

        ReDim StrColName(18)
        ReDim StrColCap(18)
        ReDim StrColWidth(18)


        ' Column names here carry SQL expressions such as Distinct and an isnull alias, so they
        ' match the text of the SELECT below rather than bare field names.
        StrColName(0) = "Distinct T.TrimID"
        StrColName(1) = "ItemDesc"
        StrColName(2) = "ItemCode"
        StrColName(3) = "ItSize"
        StrColName(4) = "ItColor"
        StrColName(5) = "ItStyle"
        StrColName(6) = "A.UOMCode"
        StrColName(7) = "C.Cons_UOMId"
        StrColName(8) = "C.Rate"
        StrColName(9) = "B.UOMCode"
        StrColName(10) = "Rate_UOMID"
        StrColName(11) = "C.Cons"
        StrColName(12) = "C.Currc"
        StrColName(13) = "C.Source"
        StrColName(14) = "isnull(C.Remarks,'') as Remarks"
        StrColName(15) = "OpStock"
        StrColName(16) = "T.Active"
        StrColName(17) = "TY.Itemtype"
        StrColName(18) = "TY.TypeId"
        StrColCap(0) = "TrimID"
        StrColCap(1) = "Item Desc"
        StrColCap(2) = "Item Code"
        StrColCap(3) = "ItSize"
        StrColCap(4) = "ItColor"
        StrColCap(5) = "ItStyle"
        StrColCap(6) = "UOM"
        StrColCap(7) = "UOMId"
        StrColCap(8) = "Rate"
        StrColCap(9) = "RateUOM"
        StrColCap(10) = "Rate_UOMID"
        StrColCap(11) = "Cons"
        StrColCap(12) = "Currency"
        StrColCap(13) = "Source"
        StrColCap(14) = "Remarks"
        StrColCap(15) = "OpStock"
        StrColCap(16) = "Active"
        StrColCap(17) = "Itemtype"
        StrColCap(18) = "TypeId"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 80
        StrColWidth(12) = 80
        StrColWidth(13) = 80
        StrColWidth(14) = 100
        StrColWidth(15) = 80
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0

        ' Same Y or N mapping as the other lookups, matched exactly against T.Active.
        If blnActive = True Then
            Temp = "Y"
        Else
            Temp = "N"
        End If

        ' Units here come from the cost line (Cons_UOMId and Rate_UOMId) rather than the trim
        ' master. Distinct removes only rows identical in every selected column, so one trim
        ' costed with two different rates or sources still appears twice. isnull turns a null
        ' remark into an empty string in SQL. There is no Order By, so row order is whatever the
        ' database returns.
        HelpQry = " select Distinct T.TrimID,ItemDesc,ItemCode,ItSize,ItColor," & _
        "ItStyle,A.UOMCode,C.Cons_UOMId,C.Rate,b.UOMCode,Rate_UOMID, " & _
        "C.Cons,C.Currc,C.Source,isnull(C.Remarks,'') as Remarks,OpStock,T.Active,TY.Itemtype,TY.TypeId " & _
        " from tblTrimMst T,TblUOmMst A,TblUOmMst B,tblPreCostTrimDtl C,tbltypemst TY " & _
        " Where C.Cons_UOMId=A.UOMId And C.Rate_UOMId=B.UOMId and  TY.TypeId = T.TypeId And C.TrimId=T.TrimId And T.Active='" & Trim(Temp) & "' " & strCond

        OBJFRMHELP = New frmHelp
        ' Passing IntDefCol lets the caller choose this argument, which the other two lookups fix
        ' at 1 and 2.
        If OBJFRMHELP.PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True) = True Then
            If HelpDT.Rows.Count <> 1 Then
                OBJFRMHELP.ShowDialog()
            End If
        End If
        OBJFRMHELP.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                CostTrimITemCode.TrimID = Val(HelpDT.Rows(0).Item(0))
                CostTrimITemCode.TrimDesc = Trim(HelpDT.Rows(0).Item(1) & "")
                CostTrimITemCode.ItemCode = Trim(HelpDT.Rows(0).Item(2) & "")
                CostTrimITemCode.TrimSize = Trim(HelpDT.Rows(0).Item(3) & "")
                CostTrimITemCode.TrimColor = Trim(HelpDT.Rows(0).Item(4) & "")
                CostTrimITemCode.TrimStyle = Trim(HelpDT.Rows(0).Item(5) & "")
                CostTrimITemCode.UOM = Trim(HelpDT.Rows(0).Item(6) & "")
                CostTrimITemCode.UOMID = Val(HelpDT.Rows(0).Item(7))
                CostTrimITemCode.Rate = Val(HelpDT.Rows(0).Item(8))
                CostTrimITemCode.RateUOM = Trim(HelpDT.Rows(0).Item(9) & "")
                CostTrimITemCode.RateUOMID = Val(HelpDT.Rows(0).Item(10))
                ' Cons is the consumption from the pre-cost line, read by position 11 of the
                ' SELECT.
                CostTrimITemCode.Cons = Val(HelpDT.Rows(0).Item(11))
                CostTrimITemCode.Currency = Trim(HelpDT.Rows(0).Item(12) & "")
                CostTrimITemCode.Source = Trim(HelpDT.Rows(0).Item(13) & "")
                CostTrimITemCode.Remarks = Trim(HelpDT.Rows(0).Item(14) & "")
                CostTrimITemCode.Stock = Val(HelpDT.Rows(0).Item(15))
                CostTrimITemCode.Active = Trim(HelpDT.Rows(0).Item(16) & "")
                CostTrimITemCode.Itemtype = Trim(HelpDT.Rows(0).Item(17) & "")
                CostTrimITemCode.TypeID = Trim(HelpDT.Rows(0).Item(18))
                CostTrimITemCode.Ret = True

            End If
        Catch e As Exception
            ' As in the other lookups, the error text is shown and the partly filled result is
            ' returned with Ret unset.
            MsgBox(e.ToString)
        End Try

    End Function


End Class
End Namespace
