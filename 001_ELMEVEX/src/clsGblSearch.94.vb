' Each method here runs a lookup dialog and returns the picked row as a typed structure. First it
' fills the shared arrays StrColName, StrColCap and StrColWidth and the shared SQL string HelpQry,
' then it builds a frmHelp and shows it only when PopulateControls returns True. After the dialog
' it reads the first row of the shared HelpDT table into the result and sets Ret. The arrays and
' HelpQry must be set before PopulateControls is called, and each call overwrites what the
' previous lookup left there.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports ELMEVEX.Help
Imports ELMEVEX.Sales
Imports ELMEVEX.Order

Namespace ELMEVEX
Partial Public Class clsGblSearch
  Public Function MerchandiserHelp(ByVal DefText As String, ByVal StrCond As String, ByVal StrTblName As String) As IPONoType
    ' ReDim with upper bound 1 gives two slots (0 and 1), one per selected column, and throws away
    ' the previous lookup's layout.
    ReDim StrColName(1) : ReDim StrColCap(1) : ReDim StrColWidth(1)
    ' The id column gets width 0 so it still travels in the row while the name column takes the
    ' visible width.
    StrColName(0) = "MerId" : StrColCap(0) = "MerId" : StrColWidth(0) = 0
    StrColName(1) = "Merchandiser" : StrColCap(1) = "Merchandiser" : StrColWidth(1) = 420
    ' StrCond is pasted after "Where 1=1" as it is, so it must begin with "And" or be empty. The
    ' table name also comes from the caller, so any table with MerId and Merchandiser columns
    ' works.
    HelpQry = " Select Distinct MerId,Merchandiser  from  " & StrTblName & " Where 1=1  " & StrCond & " Order by MerId Desc "
    Dim iH As New frmHelp
    ' The dialog is skipped when PopulateControls returns False, but HelpDT is still read below.
    If iH.PopulateControls(0, "Merchandiser Help", 1, Trim(DefText), True) = True Then iH.ShowDialog()
    Try
      ' There is no Else branch, so with zero rows Ret keeps the structure's initial value rather
      ' than being set here.
      If HelpDT.Rows.Count <> 0 Then
        MerchandiserHelp.Ret = True
        ' Val reads leading digits and stops at the first other character, so "42 " gives 42 and
        ' "A1" gives 0.
        MerchandiserHelp.MerchandId = Val(HelpDT.Rows(0).Item("MerId"))
        MerchandiserHelp.Merchand = Trim(HelpDT.Rows(0).Item("Merchandiser"))
      End If
    Catch Ex As Exception
      MerchandiserHelp.Ret = False
      MsgBox(Ex.ToString)
    Finally
      ' Disposal sits in Finally here. The other methods dispose right after the dialog, before
      ' reading HelpDT.
      iH.Dispose()
    End Try
  End Function
  Public Function Gauge_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As Gauge_Type
    ' Upper bound 2 makes three slots, but only indexes 0 and 1 are filled below.
    ReDim StrColName(2) : ReDim StrColCap(2) : ReDim StrColWidth(2)
    StrColName(0) = "Gauge_Id" : StrColCap(0) = "GaugeId" : StrColWidth(0) = 0
    StrColName(1) = "Gauge_Description" : StrColCap(1) = "Gauge Description" : StrColWidth(1) = 520
    ' The query has no caller condition and lists every gauge, newest id first.
    HelpQry = " Select tblGaugeMst.Gauge_Id,tblGaugeMst.Gauge_Description From tblGaugeMst Where 1=1 Order By Gauge_Id Desc"
    Dim iH As New frmHelp
    ' The first argument is 1 here and in the methods below, against 0 in MerchandiserHelp.
    ' StrDefHelpName is passed as the dialog title, so it is blank unless the caller supplies one.
    If iH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then iH.ShowDialog()
    iH.Dispose()
    Try
      If HelpDT.Rows.Count <> 0 Then
        Gauge_Help.Ret = True
        ' Items are read by position, so the column order in HelpQry must stay Gauge_Id then
        ' Gauge_Description.
        Gauge_Help.Gauge_Id = Val(HelpDT.Rows(0).Item(0))
        ' Trim takes a String, so a DBNull description fails the conversion and lands in the Catch
        ' with Ret False.
        Gauge_Help.Gauge_Description = Trim(HelpDT.Rows(0).Item(1))
      Else
        Gauge_Help.Ret = False
      End If
    Catch Ex As Exception
      Gauge_Help.Ret = False
      MsgBox(Ex.ToString)
    Finally
    End Try
  End Function
  Public Function Dia_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As Dia_Type
    ReDim StrColName(2) : ReDim StrColCap(2) : ReDim StrColWidth(2)
    StrColName(0) = "Dia_Id" : StrColCap(0) = "DiaId" : StrColWidth(0) = 0
    StrColName(1) = "Dia_Description" : StrColCap(1) = "Dia Description" : StrColWidth(1) = 520
    ' This follows the same pattern as Gauge_Help against tblDiaMst, with no filter and the newest
    ' id first.
    HelpQry = " Select tblDiaMst.Dia_Id,tblDiaMst.Dia_Description From tblDiaMst Where 1=1 Order by Dia_Id Desc"
    Dim iH As New frmHelp
    If iH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then iH.ShowDialog()
    iH.Dispose()
    Try
      If HelpDT.Rows.Count <> 0 Then
        Dia_Help.Ret = True
        ' Position 0 is Dia_Id and position 1 is Dia_Description, matching the SELECT order.
        Dia_Help.Dia_Id = Val(HelpDT.Rows(0).Item(0))
        Dia_Help.Dia_Description = Trim(HelpDT.Rows(0).Item(1))
      Else
        Dia_Help.Ret = False
      End If
    Catch Ex As Exception
      Dia_Help.Ret = False
      MsgBox(Ex.ToString)
    Finally
    End Try
  End Function
  Public Function KPNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", _
                          Optional ByVal StrCond As String = "") As KPNO_TYPE
    ' There are thirteen slots for twelve described columns, indexes 0 to 11.
    ReDim StrColName(12) : ReDim StrColCap(12) : ReDim StrColWidth(12)
    StrColName(0) = "KP_Id" : StrColCap(0) = "KPId" : StrColWidth(0) = 0
    StrColName(1) = "KP_No" : StrColCap(1) = "KPNo" : StrColWidth(1) = 100
    StrColName(2) = "KP_Date" : StrColCap(2) = "KP Date" : StrColWidth(2) = 80
    StrColName(3) = "Ipono" : StrColCap(3) = "Ipono" : StrColWidth(3) = 100
    StrColName(4) = "CompanyId" : StrColCap(4) = "CompanyId" : StrColWidth(4) = 0
    StrColName(5) = "Company" : StrColCap(5) = "Company" : StrColWidth(5) = 150
    StrColName(6) = "BuyerId" : StrColCap(6) = "BuyerId" : StrColWidth(6) = 0
    StrColName(7) = "Buyer" : StrColCap(7) = "Buyer" : StrColWidth(7) = 150
    StrColName(8) = "StyleNo" : StrColCap(8) = "StyleNo" : StrColWidth(8) = 100
    StrColName(9) = "JWPNo" : StrColCap(9) = "JWPNo" : StrColWidth(9) = 100
    StrColName(10) = "Fabric" : StrColCap(10) = "Fabric" : StrColWidth(10) = 100
    StrColName(11) = "BuyerOrderNos" : StrColCap(11) = "BuyerOrderNos" : StrColWidth(11) = 100

    ' The comma-separated FROM with equality tests in WHERE acts as inner joins. A program appears
    ' only if it has at least one tblKnitProgramDtl row and a matching order, buyer and company.
    ' Distinct collapses the duplicates that several detail rows would produce. Style 103 turns
    ' KP_Date into dd/mm/yyyy text.
    HelpQry = " Select Distinct tblKnitProgramHdr.KP_Id,tblKnitProgramHdr.KP_No," & _
              "Convert(Varchar(10),tblKnitProgramHdr.KP_Date,103) as KP_Date," & _
              "tblKnitProgramHdr.Ipono,tblKnitProgramHdr.CompanyId,tblCompanyMst.Company,tblBuyerMst.BuyerId,tblBuyerMst.Buyer," & _
              "tblOrderHdr.StyleNo,tblOrderHdr.JWPNo, tblOrderHdr.Fabric," & _
              "tblOrderHdr.BuyerOrderNos" & _
              " From tblKnitProgramHdr,tblKnitProgramDtl,tblOrderHdr,tblCompanyMst,tblBuyerMst Where 1=1 " & _
              " and tblKnitProgramHdr.KP_Id=tblKnitProgramDtl.KP_Id" & _
              " And tblBuyerMst.BuyerId = tblOrderHdr.BuyerId" & _
              " And tblCompanyMst.CompanyId = tblOrderHdr.CompanyId" & _
              " And tblKnitProgramHdr.Ipono = tblOrderHdr.IpoNo " & _
              StrCond & " Order By tblKnitProgramHdr.KP_Id Desc"
    Dim iH As New frmHelp
    If iH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then iH.ShowDialog()
    iH.Dispose()
    Try
      If HelpDT.Rows.Count <> 0 Then
        KPNO_HELP.Ret = True
        KPNO_HELP.KP_Id = Val(HelpDT.Rows(0).Item(0))
        ' KP_No goes through Val, so a number held as text such as "105" becomes 105, and any
        ' leading non-digit yields 0.
        KPNO_HELP.KP_No = Val(HelpDT.Rows(0).Item(1))
        KPNO_HELP.KP_Date = Trim(HelpDT.Rows(0).Item(2))
        KPNO_HELP.Ipono = Val(HelpDT.Rows(0).Item(3))
        KPNO_HELP.CompanyId = Val(HelpDT.Rows(0).Item(4))
        KPNO_HELP.Company = Trim(HelpDT.Rows(0).Item(5))
        KPNO_HELP.BuyerId = Val(HelpDT.Rows(0).Item(6))
        KPNO_HELP.Buyer = Trim(HelpDT.Rows(0).Item(7))
        ' ToString turns a DBNull into an empty string, so these order fields may be null without
        ' throwing. Fields read without it, such as Company at 112, go to the Catch when null.
        KPNO_HELP.StyleNo = Trim(HelpDT.Rows(0).Item(8).ToString)
        KPNO_HELP.JWPNo = Trim(HelpDT.Rows(0).Item(9).ToString)
        KPNO_HELP.Fabric = Trim(HelpDT.Rows(0).Item(10).ToString)
        KPNO_HELP.BuyerOrderNos = Trim(HelpDT.Rows(0).Item(11).ToString)
      Else
        KPNO_HELP.Ret = False
      End If
    Catch Ex As Exception
      KPNO_HELP.Ret = False
      MsgBox(Ex.ToString)
    Finally
    End Try
  End Function
  Public Function WONO_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", _
                            Optional ByVal StrCond As String = "", _
                            Optional ByVal StrCancelled As String = "And tblKnitWorkOrderHdr.Cancelled_Status='N' ", _
                            Optional ByVal StrWoType As String = "R") As WONO_TYPE
    ReDim StrColName(11) : ReDim StrColCap(11) : ReDim StrColWidth(11)
    StrColName(0) = "KP_WorkOrder_Id" : StrColCap(0) = "Knit WorkOrderId" : StrColWidth(0) = 0
    StrColName(1) = "KP_WorkOrder_No" : StrColCap(1) = "Knit WorkOrderNo" : StrColWidth(1) = 100
    StrColName(2) = "KP_WorkOrder_Date" : StrColCap(2) = "KnitWorkOrder Date" : StrColWidth(2) = 80
    StrColName(3) = "Supplier_Id" : StrColCap(3) = "SupplierId" : StrColWidth(3) = 0
    StrColName(4) = "AccName" : StrColCap(4) = "Supplier" : StrColWidth(4) = 150
    StrColName(5) = "JWPNo" : StrColCap(5) = "JWPNo" : StrColWidth(5) = 100
    StrColName(6) = "IpoNo" : StrColCap(6) = "IpoNo" : StrColWidth(6) = 100
    StrColName(7) = "StyleNo" : StrColCap(7) = "Style" : StrColWidth(7) = 100
    StrColName(8) = "BuyerId" : StrColCap(8) = "BuyerId" : StrColWidth(8) = 0
    StrColName(9) = "Buyer" : StrColCap(9) = "Buyer" : StrColWidth(9) = 150
    StrColName(10) = "OurRefNo" : StrColCap(10) = "Ref No" : StrColWidth(10) = 80
    ' Eight tables are joined through WHERE equalities. The link to tblKnitWorkOrderYarnUpdDtl
    ' means only work orders with at least one row there are offered. StrCond and StrCancelled are
    ' concatenated back to back, so each must start with "And".
    HelpQry = " Select Distinct tblKnitWorkOrderHdr.KP_WorkOrder_Id,tblKnitWorkOrderHdr.KP_WorkOrder_No," & _
              "Convert(Varchar(20),tblKnitWorkOrderHdr.KP_WorkOrder_Date,103) as KP_WorkOrder_Date," & _
              "tblKnitWorkOrderHdr.Supplier_Id,tblGenMst.AccName,tblOrderHdr.JWPNo,tblOrderHdr.IpoNo,tblOrderHdr.StyleNo," & _
              "tblBuyerMst.BuyerId,tblBuyerMst.Buyer, " & _
              " tblOrderHdr.OurRefNo" & _
              " From tblKnitWorkOrderHdr,tblGenMst,tblOrderHdr,tblBuyerMst,tblKnitProgramHdr,tblKnitWorkOrderdtl,tblKnitProgramDtl," & _
              "tblKnitWorkOrderYarnUpdDtl " & _
              " Where 1=1 " & _
              " And tblBuyerMst.BuyerId = tblOrderHdr.BuyerId" & _
              " And tblGenMst.AccId = tblKnitWorkOrderHdr.Supplier_Id " & _
              " And tblKnitWorkOrderdtl.KP_WorkOrder_Id=tblKnitWorkOrderHdr.KP_WorkOrder_Id" & _
              " and tblKnitProgramHdr.KP_Id=tblKnitProgramDtl.KP_Id" & _
              " And tblKnitProgramHdr.KP_Id = tblKnitWorkOrderHdr.KP_Id" & _
              " And tblKnitProgramHdr.Ipono = tblOrderHdr.IpoNo" & _
              " and tblKnitWorkOrderHdr.KP_WorkOrder_Id=tblKnitWorkOrderYarnUpdDtl.KP_WorkOrder_Id " & _
              StrCond & StrCancelled & _
              " And tblKnitWorkOrderHdr.Knit_WorkOrder_Type='" & Replace(StrWoType, "'", "''") & "' " & _
              " Order By tblKnitWorkOrderHdr.KP_WorkOrder_Id Desc"
    Dim iH As New frmHelp
    If iH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then iH.ShowDialog()
    iH.Dispose()
    Try
      If HelpDT.Rows.Count <> 0 Then
        WONO_Help.Ret = True
        WONO_Help.KP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(0))
        WONO_Help.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(1))
        ' The date column arrives as text from Convert style 103, with up to 20 characters, so it
        ' is trimmed rather than parsed.
        WONO_Help.KP_WorkOrder_Date = Trim(HelpDT.Rows(0).Item(2))
        WONO_Help.Supplier_Id = Val(HelpDT.Rows(0).Item(3))
        WONO_Help.AccName = Trim(HelpDT.Rows(0).Item(4))
        ' JWPNo, StyleNo and OurRefNo use ToString so null order fields become empty strings.
        ' AccName and Buyer have no such guard.
        WONO_Help.JWPNo = Trim(HelpDT.Rows(0).Item(5).ToString)
        WONO_Help.IpoNo = Val(HelpDT.Rows(0).Item(6))
        WONO_Help.StyleNo = Trim(HelpDT.Rows(0).Item(7).ToString)
        WONO_Help.BuyerId = Val(HelpDT.Rows(0).Item(8))
        WONO_Help.Buyer = Trim(HelpDT.Rows(0).Item(9))
        ' The structure field is RefNo while the query column is OurRefNo, and the mapping depends
        ' only on position 10.
        WONO_Help.RefNo = Trim(HelpDT.Rows(0).Item(10).ToString)
      Else
        WONO_Help.Ret = False
      End If
    Catch Ex As Exception
      WONO_Help.Ret = False
      MsgBox(Ex.ToString)
    Finally
    End Try
  End Function

  Public Function GRNO_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", _
                          Optional ByVal StrCond As String = "") As GRNO_TYPE
    ' Ten slots for nine columns, indexes 0 to 8.
    ReDim StrColName(9) : ReDim StrColCap(9) : ReDim StrColWidth(9)
    StrColName(0) = "KP_Receipt_Id" : StrColCap(0) = "KP ReceiptId" : StrColWidth(0) = 0
    StrColName(1) = "KP_Receipt_No" : StrColCap(1) = "KP ReceiptNo" : StrColWidth(1) = 100
    StrColName(2) = "KP_Receipt_Date" : StrColCap(2) = "KP ReceiptDate" : StrColWidth(2) = 80
    StrColName(3) = "KP_WorkOrder_Id" : StrColCap(3) = "KP WorkOrderId" : StrColWidth(3) = 0
    StrColName(4) = "KP_WorkOrder_No" : StrColCap(4) = "KP WorkOrderNo" : StrColWidth(4) = 100
    StrColName(5) = "KP_Receipt_Dc_No" : StrColCap(5) = "DcNo" : StrColWidth(5) = 100
    StrColName(6) = "KP_Receipt_Dc_Date" : StrColCap(6) = "Dc Date" : StrColWidth(6) = 80
    StrColName(7) = "Supplier_Id" : StrColCap(7) = "SupplierId" : StrColWidth(7) = 0
    StrColName(8) = "AccName" : StrColCap(8) = "Supplier" : StrColWidth(8) = 150

    ' A receipt appears only when it has a detail row, a work order and a supplier row in
    ' tblGenMst. Distinct removes the repeats caused by several detail rows. Both dates come back
    ' as dd/mm/yyyy text.
    HelpQry = " Select Distinct tblKnitProgramReceiptHdr.KP_Receipt_Id,tblKnitProgramReceiptHdr.KP_Receipt_No," & _
              "Convert(Varchar(10),tblKnitProgramReceiptHdr.KP_Receipt_Date,103) as KP_Receipt_Date," & _
              "tblKnitWorkOrderHdr.KP_WorkOrder_Id,tblKnitWorkOrderHdr.KP_WorkOrder_No,tblKnitProgramReceiptHdr.KP_Receipt_Dc_No," & _
              "Convert(Varchar(10),tblKnitProgramReceiptHdr.KP_Receipt_Dc_Date,103) as KP_Receipt_Dc_Date," & _
              "tblKnitWorkOrderHdr.Supplier_Id,tblGenMst.AccName " & _
              " From tblKnitProgramReceiptHdr,tblKnitWorkOrderHdr,tblKnitProgramReceiptDtl,tblGenMst " & _
              " Where 1=1 " & _
              " And tblKnitProgramReceiptDtl.KP_Receipt_Id = tblKnitProgramReceiptHdr.KP_Receipt_Id" & _
              " And tblKnitProgramReceiptHdr.KP_WorkOrder_Id = tblKnitWorkOrderHdr.KP_WorkOrder_Id" & _
              " And tblGenMst.AccId = tblKnitWorkOrderHdr.Supplier_Id " & _
              StrCond & _
              " Order By tblKnitProgramReceiptHdr.KP_Receipt_Id Desc"
    Dim iH As New frmHelp
    If iH.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then iH.ShowDialog()
    iH.Dispose()
    Try
      ' Only the first row of HelpDT is used even if it holds more.
      If HelpDT.Rows.Count <> 0 Then
        GRNO_HELP.Ret = True
        GRNO_HELP.KP_Receipt_Id = Val(HelpDT.Rows(0).Item(0))
        GRNO_HELP.KP_Receipt_No = Val(HelpDT.Rows(0).Item(1))
        GRNO_HELP.KP_Receipt_Date = Trim(HelpDT.Rows(0).Item(2))
        GRNO_HELP.KP_WorkOrder_Id = Val(HelpDT.Rows(0).Item(3))
        GRNO_HELP.KP_WorkOrder_No = Val(HelpDT.Rows(0).Item(4))
        ' The DC number uses ToString so a missing value gives an empty string. The DC date at 226
        ' has no such guard, so a null there is caught and returns Ret False.
        GRNO_HELP.KP_Receipt_Dc_No = Trim(HelpDT.Rows(0).Item(5).ToString)
        GRNO_HELP.KP_Receipt_Dc_Date = Trim(HelpDT.Rows(0).Item(6))
        GRNO_HELP.Supplier_Id = Val(HelpDT.Rows(0).Item(7))
        GRNO_HELP.AccName = Trim(HelpDT.Rows(0).Item(8))
      Else
        GRNO_HELP.Ret = False
      End If
    Catch Ex As Exception
      ' Any failure in reading the row, including a null in an unguarded column or a missing
      ' column, shows the full exception text and returns Ret False. Fields already assigned keep
      ' their values.
      GRNO_HELP.Ret = False
      MsgBox(Ex.ToString)
    Finally
    End Try
  End Function
End Class
End Namespace
