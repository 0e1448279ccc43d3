' Opens the shared frmHelp lookup dialog for trim purchase returns, finished-fabric QC passes,
' trim QC passes and factory order sheets, then copies the first row of HelpDT into a typed
' result. Every function follows the same order: fill the class-level StrColName, StrColCap and
' StrColWidth arrays and the HelpQry SQL text, create frmHelp and call PopulateControls, show the
' dialog only when that call returns True, dispose the form, then read HelpDT. These fields are
' shared across the class, so they must be set before frmHelp is created, and the next lookup
' overwrites them. Ret in each result is True only when a row was found and copied.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch
#Region "Trim Purchase Return  HELP"
    ''' <summary>
    ''' StrCond is pasted straight onto the end of the WHERE clause. It must therefore start with a
    ''' space and "And", for example " And tblTrimPurchaseReturnHdr.Trim_Return_Id = 5".
    ''' StrDefHelpName is passed through as the dialog's title.
    ''' </summary>
    Public Function TrimPurchaseReturnHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As TrimPurchaseReturnType
        ' The three arrays are parallel: index i in each describes the same grid column. Slots 0
        ' to 8 are filled in SELECT order.
        StrColName = New Object((10) - 1) {}
        StrColCap = New Object((10) - 1) {}
        StrColWidth = New Object((10) - 1) {}
        StrColName(0) = "Trim_Return_Id"
        StrColName(1) = "Trim_Return_No"
        StrColName(2) = "Trim_Return_Date"
        StrColName(3) = "Trim_Gr_Id"
        StrColName(4) = "Trim_Dc_No"
        StrColName(5) = "Trim_Gr_No"
        StrColName(6) = "Trim_Gr_Date"
        StrColName(7) = "AccId"
        StrColName(8) = "AccName"

        StrColCap(0) = "TrimReturnId"
        StrColCap(1) = "Return No"
        StrColCap(2) = "Return Date"
        StrColCap(3) = "TrimGrId"
        StrColCap(4) = "Dc No"
        StrColCap(5) = "Gr No"
        StrColCap(6) = "Gr Date"
        StrColCap(7) = "AccId"
        StrColCap(8) = "Vender"

        ' The id columns get a width of 0. They are still read back from HelpDT below.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        ' Style 103 of Convert yields dd/mm/yyyy text, which is the pattern the ParseExact calls
        ' below expect. "Where 1=1" lets every join condition and StrCond begin with And. Newest
        ' returns come first.
        HelpQry = "  Select tblTrimPurchaseReturnHdr.Trim_Return_Id,tblTrimPurchaseReturnHdr.Trim_Return_No, " & _
                  "Convert( Varchar(10),tblTrimPurchaseReturnHdr.Trim_Return_Date,103) as Trim_Return_Date," & _
                  "tblTrimReceiptHdr.Trim_Gr_Id, tblTrimReceiptHdr.Trim_Dc_No," & _
                  "tblTrimReceiptHdr.Trim_Gr_No,Convert( Varchar(10),tblTrimReceiptHdr.Trim_Gr_Date,103) as Trim_Gr_Date, " & _
                  "tblGenMst.AccId,tblGenMst.AccName " & _
                  "From  tblTrimPurchaseReturnHdr,tblTrimReceiptHdr,tblGenMst,tblTrimPurchasehdr " & _
                  "Where 1=1  And tblTrimPurchaseReturnHdr.Trim_Gr_Id = tblTrimReceiptHdr.Trim_Gr_Id and " & _
                  "tblTrimReceiptHdr.Trim_Po_Id=tblTrimPurchasehdr.Trim_Po_Id and " & _
                    "tblTrimPurchasehdr.Vendor_Id=tblGenMst.AccId" & StrCond & " order by tblTrimPurchaseReturnHdr.Trim_Return_Id desc "
        Dim Hl As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Otherwise the code goes
        ' straight to dispose and reads whatever HelpDT then holds.
        If Hl.PopulateControls(1, StrDefHelpName, 1, VB.Trim(StrDefText), True) Then
            Hl.ShowDialog()
        End If
        ' The form is disposed before any result is read, so the values come from the class-level
        ' HelpDT and not from the form.
        Hl.Dispose()
        Try
            ' Only row 0 of HelpDT is used. Any extra rows are ignored.
            If HelpDT.Rows.Count <> 0 Then

                TrimPurchaseReturnHelp.Ret = True
                ' Val keeps only the leading numeric part of the text, so "12A" becomes 12 and
                ' text with no leading digits becomes 0.
                TrimPurchaseReturnHelp.Trim_Return_Id = VB.Val(HelpDT.Rows(0).Item("Trim_Return_Id"))
                TrimPurchaseReturnHelp.Trim_Return_No = VB.Val(HelpDT.Rows(0).Item("Trim_Return_No"))
                ' The dd/mm/yyyy text is read as day, month, year whatever the machine's culture.
                TrimPurchaseReturnHelp.Trim_Return_Date = Date.ParseExact(VB.Trim(HelpDT.Rows(0).Item("Trim_Return_Date")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                TrimPurchaseReturnHelp.Trim_Gr_Id = VB.Val(HelpDT.Rows(0).Item("Trim_Gr_Id"))
                ' The DC number is kept as trimmed text rather than a number. ToString turns a
                ' database NULL into an empty string.
                TrimPurchaseReturnHelp.Trim_Dc_No = VB.Trim(HelpDT.Rows(0).Item("Trim_Dc_No").ToString)
                TrimPurchaseReturnHelp.Trim_Gr_No = VB.Val(HelpDT.Rows(0).Item("Trim_Gr_No"))
                ' A blank or malformed date makes ParseExact throw. Control then jumps to Catch,
                ' and the fields already assigned keep their values while Ret becomes False.
                TrimPurchaseReturnHelp.Trim_Gr_Date = Date.ParseExact(VB.Trim(HelpDT.Rows(0).Item("Trim_Gr_Date")), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                TrimPurchaseReturnHelp.AccId = VB.Val(HelpDT.Rows(0).Item("AccId"))
                TrimPurchaseReturnHelp.AccName = VB.Trim(HelpDT.Rows(0).Item("AccName"))
            Else
                TrimPurchaseReturnHelp.Ret = False
            End If
        Catch ex As Exception
            ' Any failure while copying shows the full exception text to the user and reports no
            ' selection.
            TrimPurchaseReturnHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function
#End Region
#Region "QC No"
    ''' <summary>
    ''' Has no title parameter; the dialog title is fixed.
    ''' </summary>
    Public Function QCPassNo_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As QCPassType
        ' New Object(7 - 1) gives indices 0 to 6, exactly the seven columns filled below.
        StrColName = New Object((8) - 1) {}
        StrColCap = New Object((8) - 1) {}
        StrColWidth = New Object((8) - 1) {}


        StrColName(0) = "FinFabric_QC_Id"
        StrColName(1) = "FinFabric_QC_No"
        StrColName(2) = "FinFabric_Gr_Id"
        StrColName(3) = "FinFabric_Gr_No"
        StrColName(4) = "FinFabric_Gr_Date"
        StrColName(5) = "FinFabric_Dc_No"
        StrColName(6) = "FinFabric_Dc_Date"

        StrColCap(0) = "QC ID"
        StrColCap(1) = "QC No"
        StrColCap(2) = "GR ID"
        StrColCap(3) = "GR No"
        StrColCap(4) = "GR Date"
        StrColCap(5) = "DC NO"
        StrColCap(6) = "DC Date"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80


        ' StrCond is inserted before "Order by", so it must begin with " And" and must not contain
        ' its own ORDER BY.
        HelpQry = " Select H.FinFabric_QC_Id,H.FinFabric_QC_No,H.FinFabric_Gr_Id,GH.FinFabric_Gr_No, " & _
                  " Convert(varchar(10),GH.FinFabric_Gr_Date,103) as FinFabric_Gr_Date,GH.FinFabric_Dc_No,Convert(varchar(10),GH.FinFabric_Dc_Date,103) as FinFabric_Dc_Date " & _
                  " From tblFinFabricQcHdr H,tblFinFabricReceiptHdr GH  Where 1=1 " & _
                  " And H.FinFabric_Gr_Id = GH.FinFabric_Gr_Id " & StrCond & _
                  " Order by H.FinFabric_QC_Id Desc "
        Dim Hl As New frmHelp
        ' The first argument 1 matches the other QC and return lookups, while the order sheet
        ' lookup passes 0.
        If Hl.PopulateControls(1, " QC NO Help ", 1, VB.Trim(StrDefText), True) Then
            Hl.ShowDialog()
        End If
        Hl.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                QCPassNo_Help.Ret = True
                ' Values are read by position, so reordering the SELECT list above changes what
                ' lands in each field. For example, Item(3) must stay FinFabric_Gr_No.
                QCPassNo_Help.FinFabric_QC_Id = VB.Val(HelpDT.Rows(0).Item(0))
                QCPassNo_Help.FinFabric_QC_No = VB.Val(HelpDT.Rows(0).Item(1))
                QCPassNo_Help.FinFabric_Gr_Id = VB.Val(HelpDT.Rows(0).Item(2))
                QCPassNo_Help.FinFabric_Gr_No = VB.Val(HelpDT.Rows(0).Item(3))
                ' Positions 4 and 6 hold the style-103 text from Convert, so they parse as day,
                ' month, year.
                QCPassNo_Help.FinFabric_Gr_Date = Date.ParseExact(VB.Trim(HelpDT.Rows(0).Item(4)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                QCPassNo_Help.FinFabric_Dc_No = VB.Trim(HelpDT.Rows(0).Item(5).ToString)
                QCPassNo_Help.FinFabric_Dc_Date = Date.ParseExact(VB.Trim(HelpDT.Rows(0).Item(6)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)

            Else
                QCPassNo_Help.Ret = False
            End If
        Catch ex As Exception
            QCPassNo_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

#End Region
#Region "Trim QC No"
    ''' <summary>
    ''' The vendor is found through the purchase order behind the receipt: receipt Trim_Po_Id to
    ''' purchase header, then Vendor_Id to tblGenMst.
    ''' </summary>
    Public Function TrimQCPassNo_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As TrimQCPassType
        StrColName = New Object((10) - 1) {}
        StrColCap = New Object((10) - 1) {}
        StrColWidth = New Object((10) - 1) {}


        StrColName(0) = "Trim_QC_Id"
        StrColName(1) = "Trim_QC_No"
        StrColName(2) = "Trim_Gr_Id"
        StrColName(3) = "Trim_Gr_No"
        StrColName(4) = "Trim_Gr_Date"
        StrColName(5) = "Trim_Dc_No"
        StrColName(6) = "Trim_Dc_Date"
        StrColName(7) = "AccId"
        StrColName(8) = "AccName"
        StrColCap(0) = "QC ID"
        StrColCap(1) = "QC No"
        StrColCap(2) = "GR ID"
        StrColCap(3) = "GR No"
        StrColCap(4) = "GR Date"
        StrColCap(5) = "DC NO"
        StrColCap(6) = "DC Date"
        StrColCap(7) = "Vendor Id"
        StrColCap(8) = "Vendor Name"

        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 100

        ' StrCond is followed by an extra space, so a condition without a trailing space still
        ' stays separate from Order by. The list is sorted by QC number rather than QC id.
        HelpQry = "  Select H.Trim_QC_Id,H.Trim_QC_No,H.Trim_Gr_Id,GH.Trim_Gr_No, " & _
                  " Convert(varchar(10),GH.Trim_Gr_Date,103) as Trim_Gr_Date,GH.Trim_Dc_No,Convert(varchar(10),GH.Trim_Dc_Date,103) as Trim_Dc_Date , " & _
                  " AccId,V.AccName " & _
                  " From tblTrimQualityHdr H,tblTrimReceiptHdr GH ,tblGenMst as V,tblTrimPurchaseHdr as PH " & _
                  " Where 1 = 1 And H.Trim_Gr_Id = GH.Trim_Gr_Id And PH.Vendor_Id=V.Accid  And GH.Trim_Po_Id=PH.Trim_Po_Id  " & StrCond & " " & _
                  " Order by H.Trim_QC_No Desc "
        Dim Hl As New frmHelp
        If Hl.PopulateControls(1, "Trim QCNO Help", 1, VB.Trim(StrDefText), True) Then
            Hl.ShowDialog()
        End If
        Hl.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then

                TrimQCPassNo_Help.Ret = True
                ' Positional reads again. Items 0 to 8 follow the SELECT order, with AccId at 7
                ' and AccName at 8.
                TrimQCPassNo_Help.Trim_QC_Id = VB.Val(HelpDT.Rows(0).Item(0))
                TrimQCPassNo_Help.Trim_QC_No = VB.Val(HelpDT.Rows(0).Item(1))
                TrimQCPassNo_Help.Trim_Gr_Id = VB.Val(HelpDT.Rows(0).Item(2))
                TrimQCPassNo_Help.Trim_Gr_No = VB.Val(HelpDT.Rows(0).Item(3))
                TrimQCPassNo_Help.Trim_Gr_Date = Date.ParseExact(VB.Trim(HelpDT.Rows(0).Item(4)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                TrimQCPassNo_Help.Trim_Dc_No = VB.Trim(HelpDT.Rows(0).Item(5).ToString)
                TrimQCPassNo_Help.Trim_Dc_Date = Date.ParseExact(VB.Trim(HelpDT.Rows(0).Item(6)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ' AccId is copied as trimmed text rather than through Val as in the return lookup.
                TrimQCPassNo_Help.AccId = VB.Trim(HelpDT.Rows(0).Item(7))
                TrimQCPassNo_Help.AccName = VB.Trim(HelpDT.Rows(0).Item(8))
            Else
                TrimQCPassNo_Help.Ret = False
            End If
        Catch ex As Exception
            TrimQCPassNo_Help.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

#End Region
#Region "FOS No Help"
    ''' <summary>
    ''' The extra flags extend HelpQry before the fixed "Order by" is added. Only blnChkBuyerLog
    ''' changes the query or the dialog here.
    ''' </summary>
    Public Function FOSNOHelp(Optional ByVal StrDeftext As String = "", Optional ByVal StrCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False, Optional ByVal blnWithCancel As Boolean = False, Optional ByVal blnWithClosed As Boolean = False) As WOTYPE
        Dim Hl As frmHelp
        ' New Object(20) gives 21 slots, 0 to 20. Only slots 0 to 16 are filled, one per selected
        ' column.
        StrColName = New Object(20) {}
        StrColCap = New Object(20) {}
        StrColWidth = New Object(20) {}

        StrColName(0) = "WoNo"
        StrColName(1) = "WoDt"
        StrColName(2) = "Unit"
        StrColName(3) = "W.DelDt"
        StrColName(4) = "UnitId"
        StrColName(5) = "Q.Ipono"
        StrColName(6) = "Style"
        StrColName(7) = "Garment"
        StrColName(8) = "Season"
        StrColName(9) = "WoQty"
        StrColName(10) = "Buyer"
        StrColName(11) = "BuyerID"
        StrColName(12) = "Started"
        StrColName(13) = "Company"
        StrColName(14) = "CompanyId"
        StrColName(15) = "SuppCostNo"
        StrColName(16) = "ConfirmCost"


        StrColCap(0) = "IO.No."
        StrColCap(1) = "IO.Date"
        StrColCap(2) = "Production Unit"
        StrColCap(3) = "Del Req. Date"
        StrColCap(4) = "UnitId"
        StrColCap(5) = "IpoNO"
        StrColCap(6) = "Style"
        StrColCap(7) = "Garment"
        StrColCap(8) = "Season"
        StrColCap(9) = "Qty"
        StrColCap(10) = "Buyer"
        StrColCap(11) = "BuyerId"
        StrColCap(12) = "Started"
        StrColCap(13) = "Company"
        StrColCap(14) = "CompanyId"
        StrColCap(15) = "SuppCostNo"
        StrColCap(16) = "ConfirmCost"

        StrColWidth(0) = 60
        StrColWidth(1) = 70
        StrColWidth(2) = 100
        StrColWidth(3) = 70
        StrColWidth(4) = 0
        StrColWidth(5) = 50

        StrColWidth(6) = 80
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 100
        StrColWidth(16) = 0


        ' The join to tblBomFabricDtl on Wono can return one row per matching fabric line.
        ' Distinct collapses those identical rows. Orders with LotClose other than 'N' never
        ' appear.
        HelpQry = " Select Distinct W.WoNo,Convert(Varchar(10),W.WoDt,103) as WoDt,  " &
                     "G.AccName as Unit,Convert(Varchar(10), W.DelDt, 103) as DelDt,  " &
                     "W.UnitId,Q.Ipono,Style,  " &
                     "Garment, Season,WoQty,Buyer,BuyerId,  " &
                     "W.Started, Q.Company, Q.CompanyId, W.SuppCostNo,W.ConfirmCost " &
                     " From  QryBookedOrderHeader Q,tblWOHdr W,tblBomFabricDtl B, tblGenMst G" &
                     " Where  W.UnitId = G.AccId And W.Ipono=Q.Ipono  And W.Wono=B.Wono" &
                     " And W.LotClose = 'N'  "

        If blnChkBuyerLog Then
            ' strBuyerIds is appended right after "in", so it must already be a bracketed list,
            ' such as "(3,7)", which gives " And Q.BuyerId in (3,7)".
            HelpQry = HelpQry & " And Q.BuyerId in " & gblUserDet.strBuyerIds

            If gblUserDet.blnBuyerlog Then
                ' The user filter is added only inside the buyer check, so blnBuyerlog has no
                ' effect when blnChkBuyerLog is False. Val turns a user id of 42 into "=42".
                HelpQry = HelpQry & " And Q.UserId =" & Val(gblUserDet.intUserId)
            End If
        End If

        ' The caller's condition comes after the buyer filters and before the ORDER BY, so it must
        ' begin with " And".
        If Len(StrCond) > 0 Then
            HelpQry += StrCond
        End If

        HelpQry = HelpQry & " Order by W.WoNo Desc"

        Hl = New frmHelp
        ' The log label is shown whenever buyer filtering is on, but its text is replaced only
        ' when the user filter was also applied.
        If blnChkBuyerLog Then
            Hl.lblLog.Visible = True
            If gblUserDet.blnBuyerlog Then
                Hl.lblLog.Text = "Buyer+User Loged Help"
            End If
        Else
            Hl.lblLog.Visible = False
        End If

        If Hl.PopulateControls(0,
                "Factory Order Sheet HELP", 1, VB.Trim(StrDeftext), True) Then
            Hl.ShowDialog()
        End If
        Hl.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Fields are copied without conversion. Items 0, 3 and 5 are read by position
                ' (WoNo, DelDt, Ipono), and the rest by column name.
                FOSNOHelp.WONO = HelpDT.Rows(0).Item(0)
                FOSNOHelp.WODate = HelpDT.Rows(0).Item("WODt")
                FOSNOHelp.Ipono = HelpDT.Rows(0).Item(5)
                FOSNOHelp.Style = HelpDT.Rows(0).Item("Style")
                FOSNOHelp.Garment = HelpDT.Rows(0).Item("Garment")
                FOSNOHelp.Season = HelpDT.Rows(0).Item("Season")
                FOSNOHelp.Qty = HelpDT.Rows(0).Item("WoQty")
                FOSNOHelp.Buyer = HelpDT.Rows(0).Item("Buyer")
                FOSNOHelp.BuyerID = HelpDT.Rows(0).Item("BuyerID")
                FOSNOHelp.Unit = HelpDT.Rows(0).Item("Unit")
                FOSNOHelp.UnitId = HelpDT.Rows(0).Item("UnitID")
                FOSNOHelp.DelDt = HelpDT.Rows(0).Item(3)
                FOSNOHelp.Started = HelpDT.Rows(0).Item("Started")
                FOSNOHelp.Company = HelpDT.Rows(0).Item("Company")
                FOSNOHelp.CompanyId = HelpDT.Rows(0).Item("CompanyId")
                FOSNOHelp.ConfirmCost = HelpDT.Rows(0).Item("ConfirmCost")
                FOSNOHelp.SuppCostNo = HelpDT.Rows(0).Item("SuppCostNo")
                ' Ret is set only after every field has been copied. If any copy throws, this code
                ' never sets Ret to True.
                FOSNOHelp.Ret = True
            Else
                FOSNOHelp.Ret = False
            End If
        Catch ex As Exception
            ' Unlike the other lookups, Catch does not assign Ret; it only shows the exception
            ' text.
            MsgBox(ex.ToString)
        End Try

    End Function
#End Region
End Class
End Namespace
