' Opens modal lookup dialogs over styles, IPOs, users, alerts, supplier cost sheets and
' unit-of-measure data, and turns the chosen rows into typed results. Each method follows the same
' sequence. It fills the StrColName, StrColCap and StrColWidth arrays and the HelpQry string,
' which are not local to the methods. It then creates a frmHelp or frmHelpmulti, shows it only
' when PopulateControls returns True, disposes it, and reads the selection from HelpDT. The arrays
' and query must be set before PopulateControls, and HelpDT must be read after the dialog closes.
' Single-choice methods read row 0; multi-choice ones copy every row into parallel arrays.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Single-choice lookup of distinct styles from order details. It returns the first HelpDT row
    ''' as style with ret True, or a default StyleType with ret False when nothing was picked.
    ''' </summary>
    Public Function Stylehelp(Optional ByVal StrDeftext As String = "") As StyleType
        ' ReDim (1) creates two slots, 0 and 1; only slot 0 is filled because the query returns a
        ' single column.
        ReDim StrColName(1)
        ReDim StrColCap(1)
        ReDim StrColWidth(1)
        StrColName(0) = "Style"
        StrColCap(0) = "Style"
        StrColWidth(0) = 520

        ' Distinct with Len(Style)<>0 keeps one entry per style and drops empty ones. NULL styles
        ' are dropped too, since Len of NULL is NULL and the comparison is not true.
        HelpQry = "Select Distinct Style From tblOrderDtl where Len(Style)<>0 Order by Style"

        Dim HelpFrm As frmHelp
        HelpFrm = New frmHelp
        ' The dialog is shown only when PopulateControls succeeds; the form is disposed on both
        ' paths.
        If HelpFrm.PopulateControls(0, "Style Help", 1, Trim(StrDeftext), True) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            ' An empty HelpDT leaves the returned structure at its default values.
            If HelpDT.Rows.Count <> 0 Then
                ' Assigning to the function name builds the return value field by field.
                Stylehelp.style = HelpDT.Rows(0)("Style")
                Stylehelp.ret = True

            End If
        Catch ex As Exception
            ' Any failure converting the row value into the result field is shown to the user, and
            ' the result built so far is returned.
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Multi-select IPO lookup with order detail totals. Each selected row becomes one index across
    ''' the parallel arrays of TAIPONOMulti.
    ''' </summary>
    Public Function TAIPOMultiHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As TAIPONOMulti
        ' Eight slots, 0 to 7, match the eight columns of the SELECT list in the same order.
        ReDim StrColName(7)
        ReDim StrColCap(7)
        ReDim StrColWidth(7)
        StrColName(0) = "H.Ipono"
        StrColName(1) = "jwpno"
        StrColName(2) = "OurRefNo"
        StrColName(3) = "Style"
        StrColName(4) = "Buyer"
        StrColName(5) = "ShipDDt"
        StrColName(6) = "OrderQty"
        StrColName(7) = "BuyerID"
        StrColCap(0) = "IpoNo"
        StrColCap(1) = "JwpNo"
        StrColCap(2) = "OurRef.No"
        StrColCap(3) = "Style"
        StrColCap(4) = "Buyer"
        StrColCap(5) = "ShipDt"
        StrColCap(6) = "OrderQty"
        StrColCap(7) = "BuyerID"
        StrColWidth(0) = 60
        StrColWidth(1) = 80
        StrColWidth(2) = 100
        StrColWidth(3) = 60
        StrColWidth(4) = 200
        StrColWidth(5) = 80
        StrColWidth(6) = 60
        ' BuyerID gets width 0 but must stay in the result, because it is copied into
        ' TAIPOMultiHelp.BuyerID below.
        StrColWidth(7) = 0

        ' Style 103 renders the earliest ShipDt of each group as dd/mm/yyyy text, and OrderQty
        ' sums the detail quantities. StrCond is pasted straight after the join conditions, so a
        ' non-empty value must begin with And.
        HelpQry = " Select H.Ipono,jwpno,OurRefNo,H.StyleNo as Style,B.Buyer," &
            "Convert(Varchar(10),Min(ShipDt),103) as ShipDDt, " &
            " Sum(O.Qty) as OrderQty," &
            "B.BuyerId  From tblOrderDtl as O,tblBuyerMst as B,tblOrderHdr as H " &
            " where B.BuyerId=O.BuyerId and O.Ipono=H.Ipono " & StrCond

        ' strBuyerIds is inserted directly after "in", so it has to be a parenthesised list such
        ' as (3,7). When blnBuyerlog is set, headers are further limited to those whose UserId
        ' equals the user's intUserId.
        If blnChkBuyerLog Then
            HelpQry = HelpQry & " And B.BuyerId in " & Trim(gblUserDet.strBuyerIds)
            If gblUserDet.blnBuyerlog Then HelpQry = HelpQry & " And H.UserId =" & Val(gblUserDet.intUserId)
        End If

        ' These flags only add status filters on order details; when they are clear, cancelled and
        ' closed details stay in the sums.
        If blnWithCancel Then
            HelpQry = HelpQry & " And O.Cancelled ='N'"
        End If
        If blnWithClose Then
            HelpQry = HelpQry & " And O.Closed ='N'"
        End If

        ' Group by must follow every Where filter above, so any new condition has to be appended
        ' before this line.
        HelpQry = HelpQry & " Group by H.Ipono,jwpno,OurRefNo,H.StyleNo,B.BuyerId,B.Buyer Order by H.Ipono Desc"

        Dim HelpFrm As frmHelpmulti
        HelpFrm = New frmHelpmulti
        ' The label marks a buyer-restricted list. Its text changes only in the buyer-plus-user
        ' case; otherwise the form's own text stays.
        If blnChkBuyerLog Then
            HelpFrm.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then HelpFrm.lblLog.Text = "Buyer+User Loged Help"
        Else
            HelpFrm.lblLog.Visible = False
        End If
        If HelpFrm.PopulateControls(0, "IPO Selection", 1, Trim(StrDeftext)) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Each array is sized to the row count. With 3 picked rows, every array has
                ' indexes 0 to 2, and entry i of each array describes the same IPO.
                ReDim TAIPOMultiHelp.Ipono(HelpDT.Rows.Count - 1)
                ReDim TAIPOMultiHelp.Style(HelpDT.Rows.Count - 1)
                ReDim TAIPOMultiHelp.Buyer(HelpDT.Rows.Count - 1)
                ReDim TAIPOMultiHelp.ShipDt(HelpDT.Rows.Count - 1)
                ReDim TAIPOMultiHelp.OrderQty(HelpDT.Rows.Count - 1)
                ReDim TAIPOMultiHelp.BuyerID(HelpDT.Rows.Count - 1)
                ReDim TAIPOMultiHelp.JwpNo(HelpDT.Rows.Count - 1)
                ReDim TAIPOMultiHelp.OurRefNo(HelpDT.Rows.Count - 1)
                For cntRow = 0 To HelpDT.Rows.Count - 1
                    ' Column 0 is H.Ipono, read by position because the SELECT gives it no alias.
                    TAIPOMultiHelp.Ipono(cntRow) = HelpDT.Rows(cntRow)(0)
                    TAIPOMultiHelp.Style(cntRow) = HelpDT.Rows(cntRow)("Style")
                    TAIPOMultiHelp.Buyer(cntRow) = HelpDT.Rows(cntRow)("Buyer")
                    TAIPOMultiHelp.ShipDt(cntRow) = HelpDT.Rows(cntRow)("ShipDDt")
                    TAIPOMultiHelp.OrderQty(cntRow) = HelpDT.Rows(cntRow)("OrderQty")
                    TAIPOMultiHelp.BuyerID(cntRow) = HelpDT.Rows(cntRow)("BuyerID")
                    ' ToString turns a DBNull jwpno or OurRefNo into an empty string rather than
                    ' failing the conversion.
                    TAIPOMultiHelp.JwpNo(cntRow) = HelpDT.Rows(cntRow)("jwpno").ToString()
                    TAIPOMultiHelp.OurRefNo(cntRow) = HelpDT.Rows(cntRow)("OurRefNo").ToString()

                Next
                ' Ret becomes True only after every row is copied; an exception in the loop leaves
                ' it False.
                TAIPOMultiHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Multi-select user lookup that returns the code, id, name and department of each chosen user
    ''' in parallel arrays.
    ''' </summary>
    Public Function AlertMsgTo(Optional ByVal strDefText As String = "", Optional ByVal StrHelpCap As String = "User Help", Optional ByVal FirstColumn As Long = 1) As AlterMsgSendTo

        ' Five slots are allocated for four columns, so index 4 stays unset.
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)


        StrColName(0) = "UserCode"
        StrColName(1) = "UserId"
        StrColName(2) = "UserName"
        StrColName(3) = "Dept"


        StrColCap(0) = "User Code"
        StrColCap(1) = "UserId"
        StrColCap(2) = "User Name"
        StrColCap(3) = "Department"

        StrColWidth(0) = 110
        ' UserId has width 0 but is still read back below by position 1.
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 150

        HelpQry = " Select  UserCode,UserId,UserName,Dept From  Tblusermst order by  UserName Asc  "

        Dim lngHelpSelColIndex As Long = FirstColumn

        Dim HelpFrm As frmHelpmulti
        HelpFrm = New frmHelpmulti

        ' FirstColumn is passed as the first PopulateControls argument; its default of 1 is the
        ' UserId position in this SELECT.
        If HelpFrm.PopulateControls(lngHelpSelColIndex, StrHelpCap, 1, Trim(strDefText)) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ReDim AlertMsgTo.UserID(HelpDT.Rows.Count - 1)
                ReDim AlertMsgTo.UserCOde(HelpDT.Rows.Count - 1)
                ReDim AlertMsgTo.UserName(HelpDT.Rows.Count - 1)
                ReDim AlertMsgTo.Dept(HelpDT.Rows.Count - 1)
                For cntRow = 0 To HelpDT.Rows.Count - 1
                    ' Ret is set inside the loop, so it is True once one row is processed. The
                    ' Catch resets it, so a partly copied selection reports failure.
                    AlertMsgTo.Ret = True
                    ' Positions follow the SELECT list: 0 UserCode, 1 UserId, 2 UserName, 3 Dept.
                    ' Val turns the id into a number, giving 0 for empty text.
                    AlertMsgTo.UserID(cntRow) = Val(HelpDT.Rows(cntRow)(1))
                    AlertMsgTo.UserCOde(cntRow) = Trim(HelpDT.Rows(cntRow)(0))
                    AlertMsgTo.UserName(cntRow) = Trim(HelpDT.Rows(cntRow)(2))
                    ' Appending an empty string turns a NULL department into empty text before
                    ' Trim.
                    AlertMsgTo.Dept(cntRow) = Trim(HelpDT.Rows(cntRow)(3) & "")

                Next
            End If
        Catch ex As Exception
            AlertMsgTo.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Single-choice alert lookup, newest id first; Ret is assigned explicitly on the found, empty
    ''' and error paths.
    ''' </summary>
    Public Function AlertNoHelp(Optional ByVal StrDefText As String = "") As AlertType
        ReDim StrColName(4)
        ReDim StrColCap(4)
        ReDim StrColWidth(4)

        StrColName(0) = "AltertId"
        StrColName(1) = "AlCrDt"
        StrColName(2) = "AlSubJ"
        StrColName(3) = "AlMsg"
        StrColCap(0) = "Altert No"
        StrColCap(1) = "AltertDt"
        StrColCap(2) = "Altert Subject"
        StrColCap(3) = "Altert Message"

        StrColWidth(0) = 80
        StrColWidth(1) = 75
        StrColWidth(2) = 130
        ' AlMsg gets zero width but is still loaded, because the full message is copied into
        ' AlertMsg below.
        StrColWidth(3) = 0

        ' Where 1=1 lets further conditions be appended with And. Style 103 turns the creation
        ' date into dd/mm/yyyy text, which is why AlCrDt is read with Trim as a string.
        HelpQry = " Select AltertId, convert(varchar(10),AlCrDt,103) as AlCrDt,AlSubJ,AlMsg From  tblalertmsg Where 1=1 "

        HelpQry = HelpQry & " Order by AltertId desc"


        Dim HelpFrm As frmHelp
        HelpFrm = New frmHelp
        If HelpFrm.PopulateControls(0, "AlertNo Help", 1, Trim(StrDefText), True) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                AlertNoHelp.Ret = True
                AlertNoHelp.AlertId = Val(HelpDT.Rows(0)(0))
                AlertNoHelp.AlCrDt = Trim(HelpDT.Rows(0)(1))
                ' Appending an empty string guards subject and message against NULL before Trim.
                AlertNoHelp.AlertSubj = Trim(HelpDT.Rows(0)(2) & "")
                AlertNoHelp.AlertMsg = Trim(HelpDT.Rows(0)(3) & "")
            Else
                AlertNoHelp.Ret = False
            End If
        Catch ex As Exception
            AlertNoHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Single-choice IPO lookup over QryBookedOrders, reading all ten columns of the chosen row by
    ''' name.
    ''' </summary>
    Public Function IPONOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 1) As IPO
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        StrColName(0) = "Orderid"
        StrColName(1) = "Ipono"
        StrColName(2) = "Orderno"
        StrColName(3) = "Company"
        StrColName(4) = "CompanyId"
        StrColName(5) = "Buyer"
        StrColName(6) = "Style"
        StrColName(7) = "Garment"
        StrColName(8) = "Qty"
        StrColName(9) = "BuyerId"
        StrColCap(0) = "Orderid"
        StrColCap(1) = "IpoNo"
        StrColCap(2) = "Orderno"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyId"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "Style"
        StrColCap(7) = "Garment"
        StrColCap(8) = "Qty"
        StrColCap(9) = "BuyerId"
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 0

        ' StrCond follows Where 1 = 1, so callers add filters as " And ..."; the Order by is
        ' appended afterwards so that conditions land before it.
        HelpQry = " select OrderId,IpoNo,Orderno,Company,CompanyId,Buyer,Style,Garment,Qty,BuyerId " &
            " from QryBookedOrders  Where 1 = 1 " & StrCond
        HelpQry += " Order by Ipono Desc"
        Dim HelpFrm As frmHelp
        HelpFrm = New frmHelp

        ' The starting column comes from lngColIndex, 1 by default, which is IpoNo in the SELECT
        ' list.
        If HelpFrm.PopulateControls(lngColIndex, "IPONo Selection", 1, Trim(StrDeftext), True) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then

                ' These names must match the view's column names. A missing column raises an error
                ' that the Catch reports.
                IPONOHelp.Orderid = HelpDT.Rows(0)("OrderId")
                IPONOHelp.Ipono = HelpDT.Rows(0)("IpoNo")
                IPONOHelp.OrderNo = HelpDT.Rows(0)("Orderno")
                IPONOHelp.Company = HelpDT.Rows(0)("Company")
                IPONOHelp.CompanyId = HelpDT.Rows(0)("CompanyId")
                IPONOHelp.Buyer = HelpDT.Rows(0)("Buyer")
                IPONOHelp.Style = HelpDT.Rows(0)("Style")
                IPONOHelp.Garment = HelpDT.Rows(0)("Garment")
                IPONOHelp.Qty = HelpDT.Rows(0)("Qty")
                IPONOHelp.BuyerID = HelpDT.Rows(0)("BuyerId")
                IPONOHelp.Ret = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Single-choice lookup of supplier cost sheets, joined to order header, order detail, buyer
    ''' and supplier account data.
    ''' </summary>
    Public Function SupplierCostNoHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClose As Boolean = False, Optional ByVal lngColIndex As Integer = 0) As SupplierCostNo
        ' ReDim (10) yields eleven slots, one per listed column.
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        StrColName(0) = "SuppCostNo"
        StrColName(1) = "CostDt"
        StrColName(2) = "Supplier"
        StrColName(3) = "StyleNo as Style"
        StrColName(4) = "Ipono"
        StrColName(5) = "Orderno"
        StrColName(6) = "Buyer"
        StrColName(7) = "DelDt"
        StrColName(8) = "OrderId"
        StrColName(9) = "ConfirmCost"
        StrColName(10) = "SupplierId"
        StrColCap(0) = "SuppCostNo"
        StrColCap(1) = "CostDt"
        StrColCap(2) = "Supplier"
        StrColCap(3) = "Style"
        StrColCap(4) = "Ipono"
        StrColCap(5) = "Orderno"
        StrColCap(6) = "Buyer"
        StrColCap(7) = "DelDt"
        StrColCap(8) = "OrderId"
        StrColCap(9) = "ConfirmCost"
        StrColCap(10) = "SupplierId"
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 150
        StrColWidth(3) = 100
        StrColWidth(4) = 80
        StrColWidth(5) = 100
        StrColWidth(6) = 150
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0

        ' Five tables are joined in the Where clause, and StrCond is appended to it, so it must
        ' begin with And. Dates use style 103 text.
        HelpQry = " select H.SuppCostNo as SuppCostNo,convert(varchar(10),H.CostDt,103) as CostDt,G.AccName,OH.StyleNo as Style,D.Ipono as Ipono,D.Orderno as Orderno,B.Buyer,   " &
            " convert(varchar(10),H.DelDt,103) as DelDt,D.OrderId as OrderId,H.ConfimCost,H.SupplierId" &
            " from tblOrderHdr as OH,tblOrderDtl d ,tblSuppCostHdr H,tblGenMst as G,tblBuyerMst as B " &
            " Where OH.Ipono=D.Ipono and D.OrderId=H.OrderId and D.BuyerId=B.BuyerId and H.SupplierId=G.AccId  " & StrCond
        HelpQry += " Order by H.SuppCostNo Desc"

        Dim HelpFrm As frmHelp
        HelpFrm = New frmHelp

        ' lngColIndex defaults to 0 here, the SuppCostNo column, and the third argument is 0 where
        ' the other lookups pass 1.
        If HelpFrm.PopulateControls(lngColIndex, "SuppCostNo Help", 0, Trim(StrDeftext), True) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                SupplierCostNoHelp.SuppCostNo = HelpDT.Rows(0)("SuppCostNo")
                SupplierCostNoHelp.CostDt = HelpDT.Rows(0)("CostDt")
                ' Several fields are read by position: 2 is G.AccName, 3 the Style alias, 6
                ' B.Buyer, 9 H.ConfimCost and 10 H.SupplierId. Reordering the SELECT list requires
                ' updating these indexes.
                SupplierCostNoHelp.Style = HelpDT.Rows(0)(3)
                SupplierCostNoHelp.Ipono = HelpDT.Rows(0)("Ipono")
                SupplierCostNoHelp.Orderno = HelpDT.Rows(0)("Orderno")
                SupplierCostNoHelp.DelDt = HelpDT.Rows(0)("DelDt")
                SupplierCostNoHelp.OrderId = HelpDT.Rows(0)("OrderId")
                SupplierCostNoHelp.Buyer = HelpDT.Rows(0)(6)
                SupplierCostNoHelp.AccName = HelpDT.Rows(0)(2)
                SupplierCostNoHelp.ConfimCost = HelpDT.Rows(0)(9)
                SupplierCostNoHelp.SupplierId = HelpDT.Rows(0)(10)
                SupplierCostNoHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' UOM master lookup. ColName relabels the code column, and an empty StrHelpCap falls back to a
    ''' default caption.
    ''' </summary>
    Public Function UOMMasterHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 1, Optional ByVal ColName As String = "UOM Code") As UOMType
        ReDim StrColName(2)
        ReDim StrColCap(2)
        ReDim StrColWidth(2)

        StrColName(0) = "UOMId"
        StrColName(1) = "UOMCode"
        StrColName(2) = "UOMDesc"

        StrColCap(0) = "UOMId"
        StrColCap(1) = ColName
        StrColCap(2) = "UOM Desc"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 150

        HelpQry = " select UOMId,UOMCode,UOMDesc from tblUOMMst Where 1=1 "
        ' StrCond is added only when it has non-blank text; it must begin with And to follow Where
        ' 1=1.
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond

        HelpQry = HelpQry & " Order by UOMId Desc"

        Dim lngHelpSelColIndex As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "UOM(Master)"
        Dim HelpFrm As frmHelp
        HelpFrm = New frmHelp
        ' FirstColumn, 1 by default, points at UOMCode in the SELECT list.
        If HelpFrm.PopulateControls(FirstColumn, StrHelpCap, 1, Trim(strDefText), True) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                UOMMasterHelp.Ret = True
                UOMMasterHelp.UOMCode = Trim(HelpDT.Rows(0)(1))
                ' Val gives 0 for a non-numeric id; UOMDesc is NULL-guarded by appending an empty
                ' string before Trim.
                UOMMasterHelp.UOMId = Val(HelpDT.Rows(0)(0))
                UOMMasterHelp.UOMDesc = Trim(HelpDT.Rows(0)(2) & "")
            End If
        Catch ex As Exception
            UOMMasterHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Conversion-rule lookup that joins tblUOMMst twice, as A for the base unit and B for the
    ''' target unit, to show both unit codes.
    ''' </summary>
    Public Function UOMConverterHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 2) As UOMConvType
        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)

        StrColName(0) = "UOMConverterId"
        StrColName(1) = "Base_UOMID"
        StrColName(2) = "A.UOMCode"
        StrColName(3) = "Target_UOMId"
        StrColName(4) = "B.UOMCode"
        StrColName(5) = "ToConvertOpr"
        StrColName(6) = "ToConvertValue"

        StrColCap(0) = "UOMConverterId"
        StrColCap(1) = "Base UOMID"
        StrColCap(2) = "BaseUOM"
        StrColCap(3) = "Target_UOMId"
        StrColCap(4) = "TargetUOM"
        StrColCap(5) = "Convert Opr"
        StrColCap(6) = "Convert Value"

        StrColWidth(0) = 0
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 0
        StrColWidth(6) = 200

        ' The BaseUOM and TargetUOM aliases separate the two UOMCode columns, which would
        ' otherwise share a name.
        HelpQry = " select M.UOMConverterId,Base_UOMID,A.UOMCode as BaseUOM,Target_UOMId,B.UOMCode as TargetUOM, " &
            " ToConvertOpr,ToConvertValue from tblUOMConvertMst M,tblUOMMST A,tblUOMMst B Where M.Base_UOMID=A.UOMId And" &
            " M.Target_UOMId=B.UOMId "
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by M.UOMConverterId Desc"

        Dim lngHelpSelColIndex As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "UOM(Master)"
        Dim HelpFrm As frmHelp
        HelpFrm = New frmHelp
        ' FirstColumn defaults to 2, the BaseUOM column.
        If HelpFrm.PopulateControls(FirstColumn, StrHelpCap, 1, Trim(strDefText), True) Then
            HelpFrm.ShowDialog()
        End If
        HelpFrm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                UOMConverterHelp.Ret = True
                ' Values are read by positions 0 to 6, matching the SELECT order: ids go through
                ' Val and texts through Trim.
                UOMConverterHelp.UOMConverterId = Val(HelpDT.Rows(0)(0))
                UOMConverterHelp.Base_UOMID = Val(HelpDT.Rows(0)(1))
                UOMConverterHelp.BaseUOM = Trim(HelpDT.Rows(0)(2))
                UOMConverterHelp.Target_UOMId = Val(HelpDT.Rows(0)(3))
                UOMConverterHelp.TargetUOM = Trim(HelpDT.Rows(0)(4))
                UOMConverterHelp.ToConvertOpr = Trim(HelpDT.Rows(0)(5))
                UOMConverterHelp.ToConvertValue = Trim(HelpDT.Rows(0)(6))
            End If
        Catch ex As Exception
            ' Errors are shown to the user, and the result built so far is returned.
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
End Namespace
