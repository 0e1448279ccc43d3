' Builds a SQL query over quotation headers, quotation lines and the product view for the current
' company. It then opens a multi-select help form and copies whatever rows HelpDT holds afterwards
' into a structure of parallel per-field arrays. HelpQry, StrColName, StrColCap, StrColWidth,
' HelpDT and gblCompDet are not declared in this method, so they are state it shares with the rest
' of the class or program. Order matters: the three column arrays and HelpQry are set before
' PopulateControls runs, and HelpDT is read only after the dialog has closed and the form is
' disposed. Option Strict Off lets the Object cells of HelpDT pass into Trim and Val and into the
' result fields through implicit conversions.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Linq


Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Shows quotation lines for the current company in a multi-select help form. For each row
    ''' picked it returns one array entry per field. Ret is set only when at least one row is read
    ''' without error.
    ''' </summary>
    Function ELMEVEX_GetProductFromQuotationMultihelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeMutli

        Dim j As Integer

        Dim ProductDetailsInfo As ELMEVEX_ProductDetailsTypeMutli

        ' Bounds of 45 give 46 slots, of which only 0 to 43 are filled.
        ReDim StrColName(45)
        ReDim StrColCap(45)
        ReDim StrColWidth(45)
        ' Entries 0 to 43 name, in order, the columns of the select list below, so the position of
        ' a name is also that column's index in the query result.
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
        StrColName(37) = "V.CGSTPer"
        StrColName(38) = "V.SGSTPer"
        StrColName(39) = "PHSNCode"
        StrColName(40) = "Branch_Name"
        StrColName(41) = "OtherDesc"
        StrColName(42) = "MRP_Rate"
        StrColName(43) = "Quotation_Id"

        ' Captions pair with names by index and mostly repeat them. Where they differ, as at index
        ' 19 where Qty_On_Hand is captioned Stock Qty, the caption is display text only and the
        ' name at the same index still identifies the column.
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
        StrColCap(40) = "Branch_Name"
        StrColCap(41) = "OtherDesc"
        StrColCap(42) = "MRP_Rate"
        StrColCap(43) = "Quotation_Id"

        ' Widths pair with names by index. 33 of the 44 entries are 0 and 11 are not, and index 4,
        ' Product_Details_Description, is the widest at 200.
        StrColWidth(0) = 60
        StrColWidth(1) = 80
        StrColWidth(2) = 0
        StrColWidth(3) = 80
        StrColWidth(4) = 200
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
        StrColWidth(19) = 80
        StrColWidth(20) = 120
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 80
        StrColWidth(27) = 80
        StrColWidth(28) = 0
        StrColWidth(29) = 80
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
        StrColWidth(40) = 100
        StrColWidth(41) = 0
        StrColWidth(42) = 0
        StrColWidth(43) = 0
        
        ' The order of the select list matches StrColName, StrColCap and StrColWidth index for
        ' index, from Quotation_No at 0 to Quotation_Id at 43. A column added or moved here must
        ' move in all three arrays too.
        HelpQry = " select distinct " _
                & " QH.Quotation_No,Convert(varchar(10),QH.Quotation_Date,103) as Quotation_Date,V.Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,QD.UOM_Id, " _
                & " UM.UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,isnull(v.Brand,'') as Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " _
                & " Sales_Qty,sum(Qty_On_Hand) as Qty_On_Hand ,V.Active,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM,ConQty,QD.Quantity,QD.Rate ,qd.UOMtype,qd.Quotation_Detail_Id,Qh.RefNo ,qd.DisPer,qd.DisAmt,ExcisePer,isnull(cmm.Customer_Name ,'') as ExciseLedger, isnull(cm.Customer_Name ,'')as VatDesc,ExciseId,V.CGSTPer as CGSTPer,V.SGSTPer,PHSNCode,isnull(BM.Branch_Name,'') as Branch_Name,QD.OtherDesc,isnull(V.MRP_Rate,0) as MRP_Rate,QH.Quotation_Id " _
                & " from ELMEVEX_View_Product_Details_ForAllTrans as V ,ELMEVEX_Quotation_Header as QH left outer join ELMEVEX_BRANCH_MST as BM on(BM.Branch_Id=QH.cusbranchId) " _
                & " left outer join ELMEVEX_Quotation_Detail as QD on QH.Quotation_Id=QD.Quotation_Id " _
                & "  LEFT OUTER JOIN ELMEVEX_UOM_MST AS um ON (um.UOM_Id=QD.UOM_Id)" _
                & " Left outer join Elmevex_Customer_Mst as CM on(CM.Customer_Id=QD.TaxId)" _
                & " Left outer join Elmevex_Customer_Mst as CMM on(CMM.Customer_Id=QD.ExciseId)" _
                & " Where(1 = 1)" _
                & " And companyId = " & gblCompDet.CompanyId & StrCond _
                & "  and V.Product_Details_Id=QD.Product_Details_Id " _
                & " Group by v.Product_Details_Id,v.Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,QD.UOM_Id, " _
                & " UM.UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,Brand,Purchase_Rate,Sec_Purchase_Rate,Sales_Rate,Openning_Balance, " _
                & " Purchase_Qty,Sales_Qty,v.Active,ItemCode,CheckBoxSerialNo,Warehouse_Name,SUOM_Description, " _
                & " Snd_UOM,ConQty,Brand_Id,WarrantyYears,WarrantyMonths,ProcessRate,Quotation_No,Quotation_Date,QD.Quantity,QD.Rate  ,qd.UOMtype,qd.Quotation_Detail_Id,Qh.RefNo ,qd.DisPer,qd.DisAmt,ExcisePer,cmm.Customer_Name,cm.Customer_Name,ExciseId,V.CGSTPer,V.SGSTPer,PHSNCode,BM.Branch_Name,OtherDesc,V.MRP_Rate,QH.Quotation_Id "

        ' StrCond is appended right after the company id with no separator, so a non-empty value
        ' must begin with its own connector. A company id of 3 and a StrCond of " and
        ' QH.Quotation_Id=7" give "companyId = 3 and QH.Quotation_Id=7", while an empty StrCond
        ' leaves only the company filter. The condition V.Product_Details_Id=QD.Product_Details_Id
        ' sits in the Where clause. A header with no detail line has null QD columns, so it never
        ' produces a row despite the left outer join.
        HelpQry = HelpQry
      
        ' Newest quotation number comes first, and lines within one quotation are ordered by
        ' ascending detail id.
        HelpQry = HelpQry & " Order by QH.Quotation_No desc,qd.Quotation_Detail_Id ASC"
        ' A new form is created on every call. PopulateControls receives no query argument, so
        ' HelpQry and the column arrays must already hold their values when it is called.
        Dim objfrmHelp As New frmHelpmulti
        ' Only "COLProduct" selects mode 4 of the help form. Any other value, including the empty
        ' default, uses mode 0. The default text is trimmed before it is passed in.
        If ProductType = "COLProduct" Then
            ' The dialog opens only when PopulateControls returns True. Either way, execution
            ' continues to the HelpDT read below.
            If objfrmHelp.PopulateControls(4, "Product Details Help", 1, Trim(StrDefText)) = True Then
                objfrmHelp.ShowDialog()
            End If
        Else
            ' This call differs from the one above only in its first argument, 0 instead of 4. The
            ' title, the argument 1 and the trimmed text are identical.
            If objfrmHelp.PopulateControls(0, "Product Details Help", 1, Trim(StrDefText)) = True Then
                objfrmHelp.ShowDialog()
            End If
        End If
        ' The form is disposed before any result is read, so the selected rows are taken from
        ' HelpDT rather than from the form's controls.
        objfrmHelp.Dispose()
        ' Only the copy from HelpDT is inside the Try. An error while building the query or
        ' showing the form is not caught here and reaches the caller.
        Try
            ' With zero rows the arrays stay unallocated and Ret keeps its default, so a caller
            ' must check Ret before indexing.
            If HelpDT.Rows.Count <> 0 Then
                Dim jj As Integer
                ' jj is the upper bound, not the count. Three selected rows give jj = 2 and arrays
                ' of length 3.
                jj = HelpDT.Rows.Count - 1
                ' Each array is resized without Preserve. Every element starts at its type's
                ' default until the loop below writes it.
                ReDim ProductDetailsInfo.Product_Details_Id(jj)
                ReDim ProductDetailsInfo.Product_Details_Description(jj)
                ReDim ProductDetailsInfo.Product_Details_Code(jj)
                ReDim ProductDetailsInfo.Category_Id(jj)
                ReDim ProductDetailsInfo.Category_Description(jj)
                ReDim ProductDetailsInfo.UOM_Id(jj)
                ReDim ProductDetailsInfo.UOM_Description(jj)
                ReDim ProductDetailsInfo.Tax_Id(jj)
                ReDim ProductDetailsInfo.Tax_Description(jj)
                ReDim ProductDetailsInfo.Tax_Percentage(jj)
                ReDim ProductDetailsInfo.Brand(jj)
                ReDim ProductDetailsInfo.Purchase_Rate(jj)
                ReDim ProductDetailsInfo.Sales_Rate(jj)
                ReDim ProductDetailsInfo.VAT_Percentage(jj)

                ReDim ProductDetailsInfo.Openning_Balance(jj)
                ReDim ProductDetailsInfo.Purchase_Qty(jj)
                ReDim ProductDetailsInfo.Sales_Qty(jj)
                ReDim ProductDetailsInfo.Qty_On_Hand(jj)
                ReDim ProductDetailsInfo.Active(jj)
                ReDim ProductDetailsInfo.ItemCode(jj)
                ReDim ProductDetailsInfo.CheckBoxSerialNo(jj)
                ReDim ProductDetailsInfo.Sec_Purchase_Rate(jj)
                ReDim ProductDetailsInfo.Snd_UOM(jj)
                ReDim ProductDetailsInfo.SUOM_Description(jj)
                ReDim ProductDetailsInfo.ConQty(jj)
                ReDim ProductDetailsInfo.Quotationno(jj)
                ReDim ProductDetailsInfo.Quoatatiodate(jj)

                ReDim ProductDetailsInfo.Quotationno(jj)
                ReDim ProductDetailsInfo.Quoatatiodate(jj)
                ReDim ProductDetailsInfo.Quantity(jj)
                ReDim ProductDetailsInfo.Quotation_Rate(jj)
                ReDim ProductDetailsInfo.UOMtype(jj)
                ReDim ProductDetailsInfo.QuotationDtlID(jj)
                ReDim ProductDetailsInfo.RefNo(jj)
                ReDim ProductDetailsInfo.DisPer(jj)
                ReDim ProductDetailsInfo.DisAmt(jj)
                ReDim ProductDetailsInfo.DutyPer(jj)
                ReDim ProductDetailsInfo.DutyLedger(jj)
                ReDim ProductDetailsInfo.VatLedger(jj)
                ReDim ProductDetailsInfo.ExciseId(jj)
                ReDim ProductDetailsInfo.CGSTPer(jj)
                ReDim ProductDetailsInfo.SGSTPer(jj)
                ReDim ProductDetailsInfo.P_HSNCode(jj)
                ReDim ProductDetailsInfo.Cus_Branch(jj)
                ReDim ProductDetailsInfo.OtherDesc(jj)
                ReDim ProductDetailsInfo.mRP_Rate(jj)
                ReDim ProductDetailsInfo.Quotation_Id(jj)

                
                ' Index j in every output array refers to the same HelpDT row, so the arrays stay
                ' aligned entry by entry.
                For j = 0 To jj
                    ' Numeric fields go through Val, so a non-numeric cell gives 0 instead of
                    ' raising an error. For example, the text "A12" in Product_Details_Code two
                    ' lines down yields 0.
                    ProductDetailsInfo.Product_Details_Id(j) = Val(HelpDT.Rows(j)("Product_Details_Id"))
                    ' Trim needs the cell as a String, and a DBNull cell cannot be converted to
                    ' one. A null in a column read this way therefore raises an exception, which
                    ' the Catch below reports.
                    ProductDetailsInfo.Product_Details_Description(j) = Trim(HelpDT.Rows(j)("Product_Details_Description"))
                    ProductDetailsInfo.Product_Details_Code(j) = Val(HelpDT.Rows(j)("Product_Details_Code"))
                    ProductDetailsInfo.Category_Id(j) = Val(HelpDT.Rows(j)("Category_Id"))
                    ProductDetailsInfo.Category_Description(j) = Trim(HelpDT.Rows(j)("Category_Description"))
                    ProductDetailsInfo.UOM_Id(j) = Val(HelpDT.Rows(j)("UOM_Id"))
                    ProductDetailsInfo.UOM_Description(j) = Trim(HelpDT.Rows(j)("UOM_Description"))
                    ProductDetailsInfo.Tax_Id(j) = Val(HelpDT.Rows(j)("Tax_Id"))
                    ProductDetailsInfo.Tax_Description(j) = Trim(HelpDT.Rows(j)("Tax_Description"))
                    ProductDetailsInfo.Tax_Percentage(j) = Val(HelpDT.Rows(j)("Tax_Percentage"))
                    ' Brand is wrapped in isnull in the query, so a product without a brand
                    ' reaches Trim as an empty string rather than as DBNull.
                    ProductDetailsInfo.Brand(j) = Trim(HelpDT.Rows(j)("Brand"))
                    ' Val takes the leading numeric part and Format pads it to two decimals. For
                    ' example, 12.5 becomes "12.50" and an empty value becomes "0.00".
                    ProductDetailsInfo.Purchase_Rate(j) = Format(Val(HelpDT.Rows(j)("Purchase_Rate")), "#0.00")
                    ProductDetailsInfo.Sales_Rate(j) = Format(Val(Trim(HelpDT.Rows(j)("Sales_Rate"))), "#0.00")
                    ProductDetailsInfo.Openning_Balance(j) = Val(HelpDT.Rows(j)("Openning_Balance"))
                    ProductDetailsInfo.Purchase_Qty(j) = Val(HelpDT.Rows(j)("Purchase_Qty"))
                    ProductDetailsInfo.Sales_Qty(j) = Val(HelpDT.Rows(j)("Sales_Qty"))
                    ' Qty_On_Hand is summed per group in the query, and Warehouse_Name is one of
                    ' the grouping columns. The sum therefore runs within each warehouse value
                    ' rather than across them.
                    ProductDetailsInfo.Qty_On_Hand(j) = Val(HelpDT.Rows(j)("Qty_On_Hand"))
                    ProductDetailsInfo.Active(j) = Trim(HelpDT.Rows(j)("Active"))
                    ProductDetailsInfo.ItemCode(j) = Trim(HelpDT.Rows(j)("ItemCode"))
                    ProductDetailsInfo.CheckBoxSerialNo(j) = Trim(HelpDT.Rows(j)("CheckBoxSerialNo"))
                    ' Unlike Purchase_Rate, Sec_Purchase_Rate is only trimmed. It keeps the cell's
                    ' text, with no Val parsing and no two-decimal format.
                    ProductDetailsInfo.Sec_Purchase_Rate(j) = Trim(HelpDT.Rows(j)("Sec_Purchase_Rate"))
                    ProductDetailsInfo.Snd_UOM(j) = Val(HelpDT.Rows(j)("Snd_UOM"))
                    ProductDetailsInfo.SUOM_Description(j) = Trim(HelpDT.Rows(j)("SUOM_Description"))
                    ProductDetailsInfo.ConQty(j) = Val(HelpDT.Rows(j)("ConQty"))
                    ' Val keeps only leading digits, so "105" gives 105 but "Q105" gives 0.
                    ProductDetailsInfo.Quotationno(j) = Val(HelpDT.Rows(j)("Quotation_No"))
                    ' Quotation_Date arrives as text because the query converts it with style 103,
                    ' which gives the day/month/year form dd/mm/yyyy. Trim stores that text
                    ' unchanged.
                    ProductDetailsInfo.Quoatatiodate(j) = Trim(HelpDT.Rows(j)("Quotation_Date"))
                    ProductDetailsInfo.Quantity(j) = Val(HelpDT.Rows(j)("Quantity"))
                    ' The quotation line's own Rate goes to Quotation_Rate. It is kept separate
                    ' from the product's Purchase_Rate and Sales_Rate, which come from the view.
                    ProductDetailsInfo.Quotation_Rate(j) = Val(HelpDT.Rows(j)("Rate"))
                    ProductDetailsInfo.UOMtype(j) = Trim(HelpDT.Rows(j)("UOMtype"))
                    ProductDetailsInfo.QuotationDtlID(j) = Val(HelpDT.Rows(j)("Quotation_Detail_Id"))
                    ProductDetailsInfo.RefNo(j) = Trim(HelpDT.Rows(j)("RefNo"))
                    ' ExciseLedger and VatDesc are customer names joined on QD.ExciseId and
                    ' QD.TaxId respectively, and each is wrapped in isnull. A line with no
                    ' matching customer therefore gives an empty DutyLedger or VatLedger.
                    ProductDetailsInfo.DutyLedger(j) = Trim(HelpDT.Rows(j)("ExciseLedger"))
                    ProductDetailsInfo.DutyPer(j) = Val(HelpDT.Rows(j)("ExcisePer"))
                    ProductDetailsInfo.DisAmt(j) = Val(HelpDT.Rows(j)("DisAmt"))
                    ProductDetailsInfo.DisPer(j) = Val(HelpDT.Rows(j)("DisPer"))
                    ProductDetailsInfo.ExciseId(j) = Val(HelpDT.Rows(j)("ExciseId"))
                    ProductDetailsInfo.VatLedger(j) = Trim(HelpDT.Rows(j)("VatDesc"))
                    ' Columns 37 to 41 are read by position, not by name, so the select list must
                    ' keep CGSTPer, SGSTPer, PHSNCode, Branch_Name and OtherDesc in exactly these
                    ' slots. Inserting or moving a column before them shifts every value read
                    ' here.
                    ProductDetailsInfo.CGSTPer(j) = Val(HelpDT.Rows(j).Item(37))
                    ProductDetailsInfo.SGSTPer(j) = Val(HelpDT.Rows(j).Item(38))
                    ' Of the three text values read by position, only Branch_Name is wrapped in
                    ' isnull in the query. PHSNCode and OtherDesc reach Trim exactly as stored.
                    ProductDetailsInfo.P_HSNCode(j) = Trim(HelpDT.Rows(j).Item(39))

                    ProductDetailsInfo.Cus_Branch(j) = Trim(HelpDT.Rows(j).Item(40))
                    ProductDetailsInfo.OtherDesc(j) = Trim(HelpDT.Rows(j).Item(41))

                    ' MRP_Rate is wrapped in isnull with 0 in the query, so a product with no MRP
                    ' yields 0 here.
                    ProductDetailsInfo.mRP_Rate(j) = Val(HelpDT.Rows(j)("MRP_Rate"))
                    ' Quotation_Id is stored alongside Quotationno. A caller gets both the header
                    ' key and the parsed quotation number for each selected line.
                    ProductDetailsInfo.Quotation_Id(j) = Val(HelpDT.Rows(j)("Quotation_Id"))


                Next
                ' Ret becomes True only after every row is copied. An exception partway through
                ' leaves some arrays partly filled and Ret unset.
                ProductDetailsInfo.Ret = True
            End If
        Catch ex As Exception
            ' The error is only shown to the user. The structure is still returned, so a caller
            ' learns of the failure only through Ret.
            MsgBox(ex.ToString)
        End Try
        ' Assigning to the function name sets the return value. The caller receives the structure
        ' whether rows were copied, none were found or an exception was caught.
        ELMEVEX_GetProductFromQuotationMultihelp = ProductDetailsInfo

    End Function

End Class
End Namespace
