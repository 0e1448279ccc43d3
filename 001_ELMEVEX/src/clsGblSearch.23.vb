' Lets the user pick one or more lines from earlier quotations and returns their product, unit,
' tax, discount and pricing data in one ELMEVEX_ProductDetailsTypeMutli value, as parallel arrays.
' The method fills the class-level column arrays and HelpQry, opens a frmHelpmulti dialog, and
' then reads HelpDT after the dialog closes. These shared members are set before the dialog is
' created, and HelpDT is read only after ShowDialog returns. Each row at index i of HelpDT lands
' at index i of every array in the result, and Ret marks a completed copy.
Imports Microsoft.VisualBasic
Imports System

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog as its starting text. StrCond is pasted
    ''' verbatim into the WHERE clause right after the company filter, so it must be a complete SQL
    ''' fragment that brings its own leading connector. ProductType only chooses the first argument
    ''' to PopulateControls.
    ''' </summary>
    Public Function ELMEVEX_GetProductFromQuotationMultihelpNew(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeMutli
        ' HelpLoop holds the upper bound of the result arrays, one less than the row count in
        ' HelpDT.
        Dim HelpLoop As Integer = 0
        Dim Cntr As Integer = 0
        Dim MultiHelp As ELMEVEX_ProductDetailsTypeMutli
        ' Each array gets upper bound 43, which gives 44 slots, but only indexes 0 to 42 are
        ' filled below, so slot 43 stays Nothing. Name, caption and width share an index: entry k
        ' of each array describes the same column.
        StrColName = New Object(43) {}
        StrColCap = New Object(43) {}
        StrColWidth = New Object(43) {}


        ' The index order here matches the column order of the SELECT in HelpQry, from
        ' Quotation_No at 0 to OtherDesc at 42. Adding or moving a column means changing the
        ' query, all three arrays and the ordinal reads in the copy loop together.
        StrColName(0) = "Quotation_No"
        StrColName(1) = "Quotation_Date"
        StrColName(2) = "Product_Details_Id"
        StrColName(3) = "ItemCode"
        StrColName(4) = "Product_Details_Description"
        StrColName(5) = "Product_Details_Code"
        StrColName(6) = "Category_Id"
        StrColName(7) = "Category_Description"
        StrColName(8) = "UOM_Id"
        StrColName(9) = "UOM_Description"
        StrColName(10) = "Tax_Id"
        StrColName(11) = "Tax_Description"
        StrColName(12) = "Tax_Percentage"
        StrColName(13) = "Brand"
        StrColName(14) = "Purchase_Rate"
        StrColName(15) = "Sales_Rate"
        StrColName(16) = "Openning_Balance"
        StrColName(17) = "Purchase_Qty"
        StrColName(18) = "Sales_Qty"
        StrColName(19) = "Qty_On_Hand"
        StrColName(20) = "Active"
        StrColName(21) = "CheckBoxSerialNo"
        StrColName(22) = "Sec_Purchase_Rate"
        StrColName(23) = "SUOM_Description"
        StrColName(24) = "Snd_UOM"
        StrColName(25) = "ConQty"
        StrColName(26) = "Quantity"
        StrColName(27) = "Rate"
        StrColName(28) = "UOMtype"
        StrColName(29) = "Quotation_Detail_Id"
        StrColName(30) = "RefNo"
        StrColName(31) = "DisPer"
        StrColName(32) = "DisAmt"
        StrColName(33) = "ExcisePer"
        StrColName(34) = "ExciseLedger"
        StrColName(35) = "VatDesc"
        StrColName(36) = "ExciseId"
        StrColName(37) = "v.CGSTPer"
        StrColName(38) = "v.SGSTPer"
        StrColName(39) = "PHSNCode"
        StrColName(40) = "Quotation_id"
        StrColName(41) = "MRP_Rate"
        StrColName(42) = "OtherDesc"
        ' Most captions repeat the column names. A few differ, such as "Stock Qty" for Qty_On_Hand
        ' at index 19.
        StrColCap(0) = "Quotation_No"
        StrColCap(1) = "Quotation_Date"
        StrColCap(2) = "Product Id"
        StrColCap(3) = "ItemCode"
        StrColCap(4) = "Product Description"
        StrColCap(5) = "Product Code"
        StrColCap(6) = "Category Id"
        StrColCap(7) = "Category"
        StrColCap(8) = "UOM Id"
        StrColCap(9) = "UOM "
        StrColCap(10) = "Tax Id"
        StrColCap(11) = "Tax "
        StrColCap(12) = "Tax Percentage"
        StrColCap(13) = "Brand"
        StrColCap(14) = "Purchase Rate"
        StrColCap(15) = "Sales Rate"
        StrColCap(16) = "Openning Balance"
        StrColCap(17) = "Purchase Qty"
        StrColCap(18) = "Sales Qty"
        StrColCap(19) = "Stock Qty"
        StrColCap(20) = "Active"
        StrColCap(21) = "CheckBoxSerialNo"
        StrColCap(22) = "Sec_Purchase_Rate"
        StrColCap(23) = "SUOM_Description"
        StrColCap(24) = "Snd_UOM"
        StrColCap(25) = "ConQty"
        StrColCap(26) = "Quantity"
        StrColCap(27) = "Rate"
        StrColCap(28) = "UOMtype"
        StrColCap(29) = "Quotation_Detail_Id"
        StrColCap(30) = "RefNo"
        StrColCap(31) = "DisPer"
        StrColCap(32) = "DisAmt"
        StrColCap(33) = "ExcisePer"
        StrColCap(34) = "ExciseLedger"
        StrColCap(35) = "VatDesc"
        StrColCap(36) = "ExciseId"
        StrColCap(37) = "CGSTPer"
        StrColCap(38) = "SGSTPer"
        StrColCap(39) = "PHSNCode"
        StrColCap(40) = "Quotation_id"
        StrColCap(41) = "MRP_Rate"
        StrColCap(42) = "OtherDesc"
        ' Only seven columns get a non-zero width: quotation number (40), date (60), description
        ' (180), UOM (50), stock quantity (60), and quantity and rate (80 each). All others are
        ' set to 0.
        StrColWidth(0) = 40
        StrColWidth(1) = 60
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 180
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 50
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 60
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 80
        StrColWidth(27) = 80
        StrColWidth(28) = 0
        StrColWidth(29) = 0
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0
        StrColWidth(33) = 0
        StrColWidth(34) = 0
        StrColWidth(35) = 0
        StrColWidth(36) = 0
        StrColWidth(37) = 0
        StrColWidth(38) = 0
        StrColWidth(39) = 0
        StrColWidth(40) = 0
        StrColWidth(41) = 0
        StrColWidth(42) = 0

        ' Quotation_Date is converted with style 103 to a dd/mm/yyyy string, so the result carries
        ' it as text. Brand and the two customer names are wrapped in isnull, so missing values
        ' arrive as empty strings rather than NULL. The product view is joined by a comma and
        ' linked in the WHERE clause, and only rows of gblCompDet.CompanyId are kept. Because
        ' QH.Quotation_Id and QD.Quotation_Detail_Id are in the GROUP BY, each group holds at most
        ' one quotation line, and sum(Qty_On_Hand) adds up the view rows that fall into that
        ' group.
        HelpQry = "select MAX(QH.Quotation_NO) as Quotation_No,Convert(varchar(10),QH.Quotation_Date,103) as Quotation_Date, V.Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,QD.UOM_Id," & _
                  " UM.UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,isnull(v.Brand,'') as Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty," & _
                  "Sales_Qty,sum(Qty_On_Hand) as Qty_On_Hand ,V.Active,V.CheckBoxSerialNo, " & _
                  " V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM,ConQty," & _
                  "MAX(QD.Quantity) as Quantity,Max( QD.Rate) as Rate,qd.UOMtype,max(qd.Quotation_Detail_Id) as Quotation_Detail_Id,Qh.RefNo ,qd.DisPer,qd.DisAmt,ExcisePer,isnull(cmm.Customer_Name ,'') as ExciseLedger," & _
                  " isnull(cm.Customer_Name ,'')as VatDesc, " & _
                  " ExciseId,v.CGSTPer as CGSTPer,v.SGSTPer,PHSNCode,MAX(QD.Quotation_Id) as Quotation_id,QD.MRP_Rate,QD.OtherDesc " & _
                  " from ELMEVEX_Quotation_Detail As QD " & _
                  " Left outer join Elmevex_Customer_Mst as CM on(CM.Customer_Id=QD.TaxId)  " & _
                  " Left outer join Elmevex_Customer_Mst as CMM on(CMM.Customer_Id=QD.ExciseId) " & _
                  " left outer join ELMEVEX_UOM_MST AS UM on qd.UOM_Id = UM.UOM_Id  Left outer join ELMEVEX_Quotation_header as QH on " & _
                  " QD.Quotation_id=QH.Quotation_id, ELMEVEX_View_Product_Details_ForAllTrans as V" & _
                  " Where(1 = 1) And companyId =" & gblCompDet.CompanyId & "" & StrCond & "" & _
                  "and QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id " & _
                  " GROUP BY  V.Product_Details_Id,Product_Details_Description,Quotation_NO,Convert(varchar(10),QH.Quotation_Date,103),ItemCode," & _
                  " Product_Details_Description, Product_Details_Code, Category_Id, Category_Description, QD.UOM_Id, UM.UOM_Description, Tax_Id," & _
                  " Tax_Description, Tax_Percentage, v.Brand, Purchase_Rate, Sales_Rate, Openning_Balance, Purchase_Qty," & _
                  "Sales_Qty, V.Active, V.CheckBoxSerialNo, V.Sec_Purchase_Rate, SUOM_Description, Snd_UOM, ConQty, qd.UOMtype, Qh.RefNo, qd.DisPer, qd.DisAmt, ExcisePer,cmm.Customer_Name, cm.Customer_Name, ExciseId, v.CGSTPer, v.SGSTPer, PHSNCode,QH.Quotation_Id,QD.Quotation_Detail_Id,QD.MRP_Rate,QD.OtherDesc"

        HelpQry = HelpQry
        ' Newest quotation numbers come first, and the lines within a quotation follow their
        ' detail ids upward.
        HelpQry = HelpQry & " Order by QH.Quotation_No desc,qd.Quotation_Detail_Id ASC"

        ' A new dialog is created on each call and disposed at the end. Exceptions raised by
        ' PopulateControls or ShowDialog are outside the Try below and pass to the caller.
        Dim ctrlNew As New frmHelpmulti
        ' Only the value "COLProduct" selects mode 4; any other value, including the empty
        ' default, uses mode 0. In both branches the dialog is shown modally only when
        ' PopulateControls returns True.
        If ProductType = "COLProduct" Then
            If ctrlNew.PopulateControls(4, "Product Details Help", 1, Trim(StrDefText)) Then
                ctrlNew.ShowDialog()
            End If
        Else
            If ctrlNew.PopulateControls(0, "Product Details Help", 1, Trim(StrDefText)) Then
                ctrlNew.ShowDialog()
            End If
        End If

        Try
            ' With no rows, nothing is copied and MultiHelp is returned as declared, so this
            ' method does not set Ret to True.
            If HelpDT.Rows.Count = 0 Then

            Else

                ' For example, three rows give HelpLoop = 2, and each ReDim below then makes
                ' arrays with indexes 0 to 2.
                HelpLoop = HelpDT.Rows.Count - 1

                ' Every array is sized the same, so a caller can walk any of them with the same
                ' index.
                ReDim MultiHelp.Product_Details_Id(HelpLoop)
                ReDim MultiHelp.Product_Details_Description(HelpLoop)
                ReDim MultiHelp.Product_Details_Code(HelpLoop)
                ReDim MultiHelp.Category_Id(HelpLoop)
                ReDim MultiHelp.Category_Description(HelpLoop)
                ReDim MultiHelp.UOM_Id(HelpLoop)
                ReDim MultiHelp.UOM_Description(HelpLoop)
                ReDim MultiHelp.Tax_Id(HelpLoop)
                ReDim MultiHelp.Tax_Description(HelpLoop)
                ReDim MultiHelp.Tax_Percentage(HelpLoop)
                ReDim MultiHelp.Brand(HelpLoop)
                ReDim MultiHelp.Purchase_Rate(HelpLoop)
                ReDim MultiHelp.Sales_Rate(HelpLoop)
                ReDim MultiHelp.VAT_Percentage(HelpLoop)
                ReDim MultiHelp.Openning_Balance(HelpLoop)
                ReDim MultiHelp.Purchase_Qty(HelpLoop)
                ReDim MultiHelp.Sales_Qty(HelpLoop)
                ReDim MultiHelp.Qty_On_Hand(HelpLoop)
                ReDim MultiHelp.Active(HelpLoop)
                ReDim MultiHelp.ItemCode(HelpLoop)
                ReDim MultiHelp.CheckBoxSerialNo(HelpLoop)
                ReDim MultiHelp.Sec_Purchase_Rate(HelpLoop)
                ReDim MultiHelp.Snd_UOM(HelpLoop)
                ReDim MultiHelp.SUOM_Description(HelpLoop)
                ReDim MultiHelp.ConQty(HelpLoop)
                ReDim MultiHelp.Quotationno(HelpLoop)
                ReDim MultiHelp.Quoatatiodate(HelpLoop)
                ReDim MultiHelp.Quotationno(HelpLoop)
                ReDim MultiHelp.Quoatatiodate(HelpLoop)
                ReDim MultiHelp.QuotationDtlID(HelpLoop)
                ReDim MultiHelp.Quotation_Qty(HelpLoop)
                ReDim MultiHelp.Quotation_Rate(HelpLoop)
                ReDim MultiHelp.UOMtype(HelpLoop)
                ReDim MultiHelp.RefNo(HelpLoop)
                ReDim MultiHelp.DisPer(HelpLoop)
                ReDim MultiHelp.DisAmt(HelpLoop)
                ReDim MultiHelp.DutyPer(HelpLoop)
                ReDim MultiHelp.DutyLedger(HelpLoop)
                ReDim MultiHelp.VatLedger(HelpLoop)
                ReDim MultiHelp.ExciseId(HelpLoop)
                ReDim MultiHelp.CGSTPer(HelpLoop)
                ReDim MultiHelp.SGSTPer(HelpLoop)
                ReDim MultiHelp.P_HSNCode(HelpLoop)
                ReDim MultiHelp.mRP_Rate(HelpLoop)
                ReDim MultiHelp.OtherDesc(HelpLoop)
                ' Val turns leading numeric text into a number and gives 0 when there is none, so
                ' "12A" becomes 12 and "A12" becomes 0. This also applies to Product_Details_Code,
                ' even though it is a code. Trim keeps the text fields as strings without
                ' surrounding spaces.
                For Cntr = 0 To HelpLoop

                    MultiHelp.Product_Details_Id(Cntr) = Val(HelpDT.Rows(Cntr).Item("Product_Details_Id"))
                    MultiHelp.Product_Details_Description(Cntr) = Trim(HelpDT.Rows(Cntr).Item("Product_Details_Description"))
                    MultiHelp.Product_Details_Code(Cntr) = Val(HelpDT.Rows(Cntr).Item("Product_Details_Code"))
                    MultiHelp.Category_Id(Cntr) = Val(HelpDT.Rows(Cntr).Item("Category_Id"))
                    MultiHelp.Category_Description(Cntr) = Trim(HelpDT.Rows(Cntr).Item("Category_Description"))
                    MultiHelp.UOM_Id(Cntr) = Val(HelpDT.Rows(Cntr).Item("UOM_Id"))
                    MultiHelp.UOM_Description(Cntr) = Trim(HelpDT.Rows(Cntr).Item("UOM_Description"))
                    MultiHelp.Tax_Id(Cntr) = Val(HelpDT.Rows(Cntr).Item("Tax_Id"))
                    MultiHelp.Tax_Description(Cntr) = Trim(HelpDT.Rows(Cntr).Item("Tax_Description"))
                    MultiHelp.Tax_Percentage(Cntr) = Val(HelpDT.Rows(Cntr).Item("Tax_Percentage"))
                    MultiHelp.Brand(Cntr) = Trim(HelpDT.Rows(Cntr).Item("Brand"))
                    ' Format with "#0.00" yields text with exactly two decimals, so 12.5 becomes
                    ' "12.50" and 0.456 becomes "0.46".
                    MultiHelp.Purchase_Rate(Cntr) = Format(Val(HelpDT.Rows(Cntr).Item("Purchase_Rate")), "#0.00")
                    MultiHelp.Sales_Rate(Cntr) = Format(Val(Trim(HelpDT.Rows(Cntr).Item("Sales_Rate"))), "#0.00")
                    MultiHelp.Openning_Balance(Cntr) = Val(HelpDT.Rows(Cntr).Item("Openning_Balance"))
                    MultiHelp.Purchase_Qty(Cntr) = Val(HelpDT.Rows(Cntr).Item("Purchase_Qty"))
                    MultiHelp.Sales_Qty(Cntr) = Val(HelpDT.Rows(Cntr).Item("Sales_Qty"))
                    MultiHelp.Qty_On_Hand(Cntr) = Val(HelpDT.Rows(Cntr).Item("Qty_On_Hand"))
                    MultiHelp.Active(Cntr) = Trim(HelpDT.Rows(Cntr).Item("Active"))
                    MultiHelp.ItemCode(Cntr) = Trim(HelpDT.Rows(Cntr).Item("ItemCode"))
                    MultiHelp.CheckBoxSerialNo(Cntr) = Trim(HelpDT.Rows(Cntr).Item("CheckBoxSerialNo"))
                    MultiHelp.Sec_Purchase_Rate(Cntr) = Trim(HelpDT.Rows(Cntr).Item("Sec_Purchase_Rate"))
                    MultiHelp.Snd_UOM(Cntr) = Val(HelpDT.Rows(Cntr).Item("Snd_UOM"))
                    MultiHelp.SUOM_Description(Cntr) = Trim(HelpDT.Rows(Cntr).Item("SUOM_Description"))
                    MultiHelp.ConQty(Cntr) = Val(HelpDT.Rows(Cntr).Item("ConQty"))
                    ' Quotation_No comes from MAX in the query. Because Quotation_NO is itself a
                    ' grouping column, this is the line's own quotation number.
                    MultiHelp.Quotationno(Cntr) = Val(HelpDT.Rows(Cntr).Item("Quotation_No"))
                    MultiHelp.Quoatatiodate(Cntr) = Trim(HelpDT.Rows(Cntr).Item("Quotation_Date"))
                    MultiHelp.QuotationDtlID(Cntr) = Val(HelpDT.Rows(Cntr).Item("Quotation_Detail_Id"))
                    MultiHelp.Quotation_Qty(Cntr) = Val(HelpDT.Rows(Cntr).Item("Quantity"))
                    MultiHelp.Quotation_Rate(Cntr) = Val(HelpDT.Rows(Cntr).Item("Rate"))
                    MultiHelp.UOMtype(Cntr) = Trim(HelpDT.Rows(Cntr).Item("UOMtype"))
                    MultiHelp.RefNo(Cntr) = Trim(HelpDT.Rows(Cntr).Item("RefNo"))
                    ' The duty fields come from the excise columns. ExciseLedger is the customer
                    ' name joined on QD.ExciseId, and VatLedger holds the name joined on QD.TaxId.
                    MultiHelp.DutyLedger(Cntr) = Trim(HelpDT.Rows(Cntr).Item("ExciseLedger"))
                    MultiHelp.DutyPer(Cntr) = Val(HelpDT.Rows(Cntr).Item("ExcisePer"))
                    MultiHelp.DisAmt(Cntr) = Val(HelpDT.Rows(Cntr).Item("DisAmt"))
                    MultiHelp.DisPer(Cntr) = Val(HelpDT.Rows(Cntr).Item("DisPer"))
                    MultiHelp.ExciseId(Cntr) = Val(HelpDT.Rows(Cntr).Item("ExciseId"))
                    MultiHelp.VatLedger(Cntr) = Trim(HelpDT.Rows(Cntr).Item("VatDesc"))
                    ' CGSTPer, SGSTPer, PHSNCode and OtherDesc are read by position instead of by
                    ' name. The ordinals 37, 38, 39 and 42 match their places in the SELECT list,
                    ' so any column added before them shifts these reads.
                    MultiHelp.CGSTPer(Cntr) = Val(HelpDT.Rows(Cntr).Item(37))
                    MultiHelp.SGSTPer(Cntr) = Val(HelpDT.Rows(Cntr).Item(38))
                    MultiHelp.P_HSNCode(Cntr) = Trim(HelpDT.Rows(Cntr).Item(39))
                    MultiHelp.mRP_Rate(Cntr) = Format(Val(HelpDT.Rows(Cntr).Item("MRP_Rate")), "#0.00")
                    MultiHelp.OtherDesc(Cntr) = Trim(HelpDT.Rows(Cntr).Item(42))
                Next

                ' Ret is set only after every row has been copied. An exception part way through
                ' the loop leaves Ret unset and the arrays partly filled.
                MultiHelp.Ret = True
            End If
        Catch ex As Exception
            ' The full exception text is shown, and the method still disposes the dialog and
            ' returns whatever MultiHelp holds.
            MsgBox(ex.ToString)
        End Try
        ctrlNew.Dispose()
        Return MultiHelp
    End Function


End Class
End Namespace
