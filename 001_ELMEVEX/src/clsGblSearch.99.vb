' Pick-list helpers that let the user choose one record from a lookup grid and hand it back as a
' typed structure. Each function fills the shared arrays StrColName, StrColCap and StrColWidth
' with the grid's column names, captions and widths, and puts its SQL text in HelpQry. It then
' creates a frmHelp dialog and copies the first row of the shared HelpDT table into the structure,
' with Ret marking a successful pick. Every helper overwrites the same shared fields, so each call
' replaces the previous layout and query. The returned structure reflects whatever HelpDT holds
' after the dialog is dismissed. Optional StrCond text is spliced into the WHERE clause after the
' fixed join conditions.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Namespace ELMEVEX
	Partial Public Class clsGblSearch

        '------------------------------------------------------------------------------------------Help On YarnPurchaseReturn()
        Function YarnPurchaseReturn_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As YarnPurchaseReturn_Type
            ' Purchase-return pick list joining return headers to goods-receipt headers and the
            ' company master. ReDim with upper bound 13 gives indexes 0 to 13. Entries 0 to 12 are
            ' set below, one per selected column, in the same order as the SELECT list.
            ReDim StrColName(13)
            ReDim StrColCap(13)
            ReDim StrColWidth(13)
            StrColName(0) = "Yarn_Return_Id"
            StrColName(1) = "Yarn_Return_No"
            StrColName(2) = "CompanyId"
            StrColName(3) = "Company"
            StrColName(4) = "Yarn_Return_Date"
            StrColName(5) = "Purpose"
            StrColName(6) = "Remarks"
            StrColName(7) = "Yarn_Gr_Id"
            StrColName(8) = "Yarn_Gr_No"
            StrColName(9) = "Yarn_Gr_Date"
            StrColName(10) = "Yarn_Dc_No"
            StrColName(11) = "Yarn_Dc_Date"
            StrColName(12) = "Gate_Pass_No"
            StrColCap(0) = "YarnReturnId"
            StrColCap(1) = "YarnReturnNo"
            StrColCap(2) = "CompanyId"
            StrColCap(3) = "CompanyName"
            StrColCap(4) = "ReturnDate"
            StrColCap(5) = "Purpose"
            StrColCap(6) = "Remarks"
            StrColCap(7) = "GrId"
            StrColCap(8) = "GrNo"
            StrColCap(9) = "GrDate"
            StrColCap(10) = "DcNo"
            StrColCap(11) = "DcDate"
            StrColCap(12) = "GatePassNo"

            ' Widths run by the same index as the names and captions, so adding or moving a column
            ' means changing all three arrays together.
            StrColWidth(0) = 0
            StrColWidth(1) = 80
            StrColWidth(2) = 0
            StrColWidth(3) = 0
            StrColWidth(4) = 100
            StrColWidth(5) = 0
            StrColWidth(6) = 0
            StrColWidth(7) = 0
            StrColWidth(8) = 80
            StrColWidth(9) = 80
            StrColWidth(10) = 80
            StrColWidth(11) = 80
            StrColWidth(12) = 0
            ' The 1=1 term lets every fixed condition start with And. StrCond is placed right
            ' after the company join and before ORDER BY, so it must begin with a connector, for
            ' example " And tblYarnPurchaseReturnHdr.CompanyId=5". Dates are converted with style
            ' 103, which gives dd/mm/yyyy text of 10 characters. They are aliased back to their
            ' column names because the row is read by name below. The descending Id order lists
            ' the newest returns first.
            HelpQry = " Select tblYarnPurchaseReturnHdr.Yarn_Return_Id,tblYarnPurchaseReturnHdr.Yarn_Return_No,tblcompanymst.CompanyId,tblcompanymst.Company,Convert(Varchar(10),tblYarnPurchaseReturnHdr.Yarn_Return_Date,103) as Yarn_Return_Date,tblYarnPurchaseReturnHdr.Purpose,tblYarnPurchaseReturnHdr.Remarks,tblYarnReceiptHdr.Yarn_Gr_Id,tblYarnReceiptHdr.Yarn_Gr_No,Convert(Varchar(10),tblYarnReceiptHdr.Yarn_Gr_Date,103) as Yarn_Gr_Date,tblYarnReceiptHdr.Yarn_Dc_No,Convert(Varchar(10),tblYarnReceiptHdr.Yarn_Dc_Date,103) as Yarn_Dc_Date,tblYarnReceiptHdr.Gate_Pass_No from tblYarnPurchaseReturnHdr,tblYarnReceiptHdr,tblcompanymst Where 1=1  And tblYarnPurchaseReturnHdr.Yarn_Gr_Id = tblYarnReceiptHdr.Yarn_Gr_Id and tblYarnPurchaseReturnHdr.CompanyId=tblcompanymst.CompanyId" & StrCond & " order by tblYarnPurchaseReturnHdr.Yarn_Return_Id desc "
            Dim YarnPurchaseReturn As YarnPurchaseReturn_Type
            Dim frmh As New frmHelp
            ' The dialog is shown only when PopulateControls returns True, but HelpDT is read
            ' either way. Dispose is called explicitly because a form shown with ShowDialog is not
            ' disposed when it closes.
            If frmh.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmh.ShowDialog()
            frmh.Dispose()
            Try
                ' Only row 0 of HelpDT is used. An empty table gives Ret False, with every other
                ' field left at its default.
                If HelpDT.Rows.Count <> 0 Then
                    YarnPurchaseReturn.Ret = True
                    ' Val reads only the leading numeric part of the text, so "12AB" becomes 12
                    ' and text with no leading digits becomes 0.
                    YarnPurchaseReturn.Yarn_Return_Id = Val((HelpDT.Rows(0)("Yarn_Return_Id")))
                    YarnPurchaseReturn.Yarn_Return_No = Val((HelpDT.Rows(0)("Yarn_Return_No")))
                    YarnPurchaseReturn.COMPANY_ID = CLng(Val(HelpDT.Rows(0)("CompanyId")))
                    ' Trim converts the field value to String. A database NULL (DBNull) cannot be
                    ' converted this way and throws, which ends in the Catch. Remarks, Yarn_Dc_No
                    ' and Gate_Pass_No go through ToString first, which turns DBNull into an empty
                    ' string.
                    YarnPurchaseReturn.COMPANY_NAME = Trim(HelpDT.Rows(0)("Company"))
                    ' CDate reads the day/month/year text produced by style 103 using the current
                    ' culture's date order, so the parsed value depends on that culture.
                    YarnPurchaseReturn.Yarn_Return_Date = CDate(Trim(HelpDT.Rows(0)("Yarn_Return_Date")))
                    YarnPurchaseReturn.Purpose = Trim(HelpDT.Rows(0)("Purpose"))
                    YarnPurchaseReturn.Remarks = Trim(HelpDT.Rows(0)("Remarks").ToString)
                    YarnPurchaseReturn.Yarn_Gr_Id = Val((HelpDT.Rows(0)("Yarn_Gr_Id")))
                    YarnPurchaseReturn.Yarn_Gr_No = Val((HelpDT.Rows(0)("Yarn_Gr_No")))
                    YarnPurchaseReturn.Yarn_Gr_Date = CDate(Trim(HelpDT.Rows(0)("Yarn_Gr_Date")))
                    YarnPurchaseReturn.Yarn_Dc_No = Trim(HelpDT.Rows(0)("Yarn_Dc_No").ToString)
                    YarnPurchaseReturn.Yarn_Dc_Date = CDate(Trim(HelpDT.Rows(0)("Yarn_Dc_Date")))
                    YarnPurchaseReturn.Gate_Pass_No = Trim(HelpDT.Rows(0)("Gate_Pass_No").ToString)
                Else
                    YarnPurchaseReturn.Ret = False
                End If
            Catch Ex As Exception
                YarnPurchaseReturn.Ret = False
                MsgBox(Ex.ToString)
            End Try
            Return YarnPurchaseReturn
        End Function

        '-------------------------------------------------------------------------------------------------Help On Position 
        Function Position_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As Position_Type
            ' Position pick list, newest first. Upper bound 2 gives three slots, but only indexes
            ' 0 and 1 are set, matching the two selected columns.
            ReDim StrColName(2)
            ReDim StrColCap(2)
            ReDim StrColWidth(2)
            StrColName(0) = "Position_Id"
            StrColName(1) = "Position_Description"
            StrColCap(0) = "Position Id"
            StrColCap(1) = "Position Description"
            StrColWidth(0) = 0
            StrColWidth(1) = 520

            HelpQry = " Select tblpositionmst.Position_Id,tblpositionmst.Position_Description From tblpositionmst Where 1=1 Order by tblpositionmst.Position_Id Desc"
            Dim Position As Position_Type
            Dim frmh As New frmHelp
            If frmh.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmh.ShowDialog()
            frmh.Dispose()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    Position.Ret = True
                    ' The row is read by ordinal rather than by name, so indexes 0 and 1 depend on
                    ' the SELECT order Position_Id, Position_Description.
                    Position.Position_Id = Val((HelpDT.Rows(0)(0)))
                    Position.Position_Description = Trim(HelpDT.Rows(0)(1))
                Else
                    Position.Ret = False
                End If
            Catch Ex As Exception
                Position.Ret = False
                MsgBox(Ex.ToString)
            End Try
            Return Position
        End Function

        '-------------------------------------------------------------------------------------------------Help On GSM
        Function GSM_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As GSM_TYPE
            ' Same two-column pattern as Position_Help, over tblGSMMst with the highest GSM_Id
            ' first.
            ReDim StrColName(2)
            ReDim StrColCap(2)
            ReDim StrColWidth(2)
            StrColName(0) = "GSM_Id"
            StrColName(1) = "GSM_Description"
            StrColCap(0) = "GSM_Id"
            StrColCap(1) = "GSM Description"
            StrColWidth(0) = 0
            StrColWidth(1) = 250
            HelpQry = " Select tblGSMMst.GSM_Id,tblGSMMst.GSM_Description From tblGSMMst Where 1=1 Order by tblGSMMst.GSM_Id desc "
            Dim GSM As GSM_TYPE
            Dim frmh As New frmHelp
            If frmh.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmh.ShowDialog()
            frmh.Dispose()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    GSM.Ret = True
                    ' The ordinals follow the SELECT order, GSM_Id then GSM_Description.
                    GSM.GSM_Id = Val((HelpDT.Rows(0)(0)))
                    GSM.GSM_Description = Val((HelpDT.Rows(0)(1)))
                Else
                    GSM.Ret = False
                End If
            Catch Ex As Exception
                GSM.Ret = False
                MsgBox(Ex.ToString)
            End Try
            Return GSM
        End Function

        '--------------------------------------------------------------------------------------------------------------------WashType()
        Function WashType_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As WashType_Type
            ' Wash-type pick list with the same two-column layout: the id at index 0 with width 0,
            ' and the description at index 1.
            ReDim StrColName(2)
            ReDim StrColCap(2)
            ReDim StrColWidth(2)
            StrColName(0) = "WashType_Id"
            StrColName(1) = "Wash_Type_Description"
            StrColCap(0) = "WashType Id"
            StrColCap(1) = "WashType"
            StrColWidth(0) = 0
            StrColWidth(1) = 120

            HelpQry = " Select tbl_WashType_Mst.WashType_Id,tbl_WashType_Mst.Wash_Type_Description From tbl_WashType_Mst Where 1=1  order by  tbl_WashType_Mst.WashType_Id desc"
            Dim WashType As WashType_Type
            Dim frmh As New frmHelp
            If frmh.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmh.ShowDialog()
            frmh.Dispose()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    WashType.Ret = True
                    ' The ordinals 0 and 1 map to WashType_Id and Wash_Type_Description as
                    ' selected in HelpQry.
                    WashType.WashType_Id = Val((HelpDT.Rows(0)(0)))
                    WashType.Wash_Type_Description = Trim(HelpDT.Rows(0)(1))
                Else
                    WashType.Ret = False
                End If
            Catch Ex As Exception
                WashType.Ret = False
                MsgBox(Ex.ToString)
            End Try
            Return WashType
        End Function

        '--------------------------------------------------------------------------------------------------------Help On Deying 
        Function Deying_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "") As Deying_Type
            ' Dyeing-price pick list. Detail rows are joined to the wash-type and color masters
            ' through WashType_Id and ColorId, and sorted by color id descending. Seven columns
            ' occupy indexes 0 to 6 of arrays sized to upper bound 7.
            ReDim StrColName(7)
            ReDim StrColCap(7)
            ReDim StrColWidth(7)
            StrColName(0) = "Dyeing_Price_Detail_Id"
            StrColName(1) = "ColorId"
            StrColName(2) = "ColorDesc"
            StrColName(3) = "WashType_Id"
            StrColName(4) = "Wash_Type_Description"
            StrColName(5) = "Rate"
            StrColName(6) = "Type"
            StrColCap(0) = "Dyeing Id"
            StrColCap(1) = "Color Id"
            StrColCap(2) = "Color Desc"
            StrColCap(3) = "WashType Id"
            StrColCap(4) = "WashType"
            StrColCap(5) = "Rate"
            StrColCap(6) = "type"
            StrColWidth(0) = 0
            StrColWidth(1) = 0
            StrColWidth(2) = 120
            StrColWidth(3) = 0
            StrColWidth(4) = 320
            StrColWidth(5) = 120
            StrColWidth(6) = 120
            HelpQry = " Select tbl_Dyeing_Price_Updation_Detail.Dyeing_Price_Detail_Id,tblColorMst.ColorId,tblColorMst.ColorDesc,tbl_WashType_Mst.WashType_Id,tbl_WashType_Mst.Wash_Type_Description,tbl_Dyeing_Price_Updation_Detail.Rate,tbl_Dyeing_Price_Updation_Detail.Type From tbl_Dyeing_Price_Updation_Detail,tbl_WashType_Mst,tblColorMst Where 1=1  And tbl_Dyeing_Price_Updation_Detail.WashType_Id = tbl_WashType_Mst.WashType_Id And tbl_Dyeing_Price_Updation_Detail.ColorId = tblColorMst.ColorId order by tblColorMst.ColorId desc"
            Dim Deying As Deying_Type
            Dim frmh As New frmHelp
            ' This helper passes 2 as the first PopulateControls argument, while every other
            ' helper here passes 1.
            If frmh.PopulateControls(2, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmh.ShowDialog()
            frmh.Dispose()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    Deying.Ret = True
                    ' All seven fields are read by ordinal, in the exact order of the SELECT list.
                    ' Inserting a column into the query shifts every later index.
                    Deying.Dyeing_Price_Detail_Id = Val((HelpDT.Rows(0)(0)))
                    Deying.ColorId = Val((HelpDT.Rows(0)(1)))
                    Deying.ColorDesc = Trim(HelpDT.Rows(0)(2))
                    Deying.WashType_Id = Val((HelpDT.Rows(0)(3)))
                    Deying.Wash_Type_Description = Trim(HelpDT.Rows(0)(4))
                    ' Rate goes through Val, so a numeric column comes back as a Double and a NULL
                    ' or non-numeric text does not come back as a number.
                    Deying.Rate = Val((HelpDT.Rows(0)(5)))
                    Deying.Type = Trim(HelpDT.Rows(0)(6))
                Else
                    Deying.Ret = False
                End If
            Catch Ex As Exception
                Deying.Ret = False
                MsgBox(Ex.ToString)
            End Try
            Return Deying
        End Function

        '-------------------------------------------------------- Help On GarmentMst()
        Function GarmentAgainstDivision(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "") As GarmentType

            ' Garment pick list showing each garment with its division. The aliases G and D join
            ' on DIVID. StrCond goes between the join and ORDER BY, so it must start with AND and
            ' may use the aliases, for example " AND D.DIVID=3".
            ReDim StrColName(4)
            ReDim StrColCap(4)
            ReDim StrColWidth(4)
            StrColName(0) = "DIVID"
            StrColName(1) = "DIVISION"
            StrColName(2) = "GARMENTID"
            StrColName(3) = "GARMENT"
            StrColCap(0) = "DIV ID"
            StrColCap(1) = "DIVISION"
            StrColCap(2) = "GARMENT ID"
            StrColCap(3) = "GARMENT"
            StrColWidth(0) = 0
            StrColWidth(1) = 200
            StrColWidth(2) = 0
            StrColWidth(3) = 200
            HelpQry = " SELECT D.DIVID,D.DIVISION,G.GARMENTID,G.GARMENT " & _
                        " FROM  TBLGARMENTMST G,TBLDIVMST D " & _
                        "  WHERE 1=1 " & _
                        "  AND D.DIVID=G.DIVID " & StrCond & _
                        " ORDER BY D.DIVID DESC "
            Dim Garment As GarmentType
            Dim frmh As New frmHelp
            ' The help name is fixed to "Division Master" because this function takes no
            ' StrDefHelpName parameter.
            If frmh.PopulateControls(1, "Division Master", 1, Trim(strDefText), True) = True Then frmh.ShowDialog()
            frmh.Dispose()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    Garment.Ret = True
                    ' The ordinals 0 to 3 follow the SELECT order DIVID, DIVISION, GARMENTID,
                    ' GARMENT.
                    Garment.DivId = Val((HelpDT.Rows(0)(0)))
                    Garment.division = Trim(HelpDT.Rows(0)(1))
                    Garment.GarmentId = Val((HelpDT.Rows(0)(2)))
                    Garment.Garment = Trim(HelpDT.Rows(0)(3))
                End If
            Catch Ex As Exception
                Garment.Ret = False
                MsgBox(Ex.ToString)
            End Try
            Return Garment
        End Function

        '-------------------------------------------------------------------------------------------------Help On Transaction()
        Function COURIER_HELP(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As COURIER_TYPE
            ' Courier-transaction pick list read from tblCourierHdr alone. The column arrays are
            ' sized to upper bound 8, and the names, captions and widths are filled for indexes 0
            ' to 7.
            ReDim StrColName(8)
            ReDim StrColCap(8)
            ReDim StrColWidth(8)
            StrColName(0) = "Transaction_Id"
            StrColName(1) = "Transaction_No"
            StrColName(2) = "Transaction_Date"
            StrColName(3) = "Courier_To"
            StrColName(4) = "Invoice_DocNo"
            StrColName(5) = "FromDept"
            StrColName(6) = "Purpose"
            StrColName(7) = "Approved"
            StrColCap(0) = "Transaction Id"
            StrColCap(1) = "Transaction No"
            StrColCap(2) = "Transaction Date"
            StrColCap(3) = "Courier To"
            StrColCap(4) = "Invoice DocNo"
            StrColCap(5) = "From Department"
            StrColCap(6) = "Purpose"
            StrColCap(7) = "Approved"
            StrColWidth(0) = 0
            StrColWidth(1) = 80
            StrColWidth(2) = 80
            StrColWidth(3) = 100
            StrColWidth(4) = 100
            StrColWidth(5) = 100
            StrColWidth(6) = 100
            StrColWidth(7) = 0

            ' With a single table, the column names are unqualified. StrCond follows "Where 1=1"
            ' and precedes ORDER BY, so it must begin with And. Transaction_Date becomes
            ' dd/mm/yyyy text and is aliased so it can be read back by name.
            HelpQry = " Select Transaction_Id,Transaction_No,Convert(Varchar(10),Transaction_Date,103) as Transaction_Date," & _
                      "  Courier_To,Invoice_DocNo,FromDept,Purpose From tblCourierHdr  Where 1=1 " & StrCond & _
                      " Order By Transaction_Id Desc"
            Dim COURIER As COURIER_TYPE
            Dim frmh As New frmHelp
            If frmh.PopulateControls(1, StrDefHelpName, 1, Trim(StrDefText), True) = True Then frmh.ShowDialog()
            frmh.Dispose()
            Try
                If HelpDT.Rows.Count <> 0 Then
                    COURIER.Ret = True
                    ' Fields are read by column name, so their order in the SELECT list does not
                    ' matter here, but the aliases must match these names.
                    COURIER.Transaction_Id = Val((HelpDT.Rows(0)("Transaction_Id")))
                    COURIER.Transaction_No = Val((HelpDT.Rows(0)("Transaction_No")))
                    COURIER.Transaction_Date = CDate(Trim(HelpDT.Rows(0)("Transaction_Date")))
                    ' Courier_To, Invoice_DocNo, FromDept and Purpose use Trim without ToString. A
                    ' NULL in any of them throws, and the Catch then returns Ret False.
                    COURIER.Courier_To = Trim(HelpDT.Rows(0)("Courier_To"))
                    COURIER.Invoice_DocNo = Trim(HelpDT.Rows(0)("Invoice_DocNo"))
                    COURIER.FromDept = Trim(HelpDT.Rows(0)("FromDept"))
                    COURIER.Purpose = Trim(HelpDT.Rows(0)("Purpose"))
                Else
                    COURIER.Ret = False
                End If
            Catch Ex As Exception
                COURIER.Ret = False
                MsgBox(Ex.ToString)
            End Try
            Return COURIER
        End Function


    End Class
End Namespace
