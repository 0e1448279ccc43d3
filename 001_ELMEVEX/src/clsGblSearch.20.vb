' Shows a product picker limited to products found on quotation detail lines, then returns the
' chosen row or rows as a typed result. Each function first fills the shared arrays StrColName,
' StrColCap and StrColWidth and the query text HelpQry. It then creates a help form and calls
' PopulateControls, passing only a mode number, a title and the default search text, so those
' shared fields must already be set. After the form is disposed, the selection is read from HelpDT
' and copied column by column into the return structure. The single-row function returns one
' product; the Multi function fills parallel arrays with one slot per row and adds the quotation
' number, date, RefNo and ConQty.
Imports ADODB

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the form as the starting search text. StrCond is pasted
    ''' straight after the join conditions, so a non-empty StrCond must begin with a connective, for
    ''' example " and QH.Quotation_Id=5". If the dialog returns no rows, no field is assigned and
    ''' Ret is never set to True.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsHelp_StockFromQuotation(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ' The three arrays are matched by index: for slots 0 to 22, entry i of each gives the
        ' column name, caption and width of the i-th column in HelpQry's select list.
        StrColName = New Object(23) {}
        StrColCap = New Object(23) {}
        StrColWidth = New Object(23) {}

        ' This order must follow the select list in HelpQry; inserting a column here means
        ' shifting every later index in all three arrays.
        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "Product_Details_Description"
        StrColName(2) = "Product_Details_Code"
        StrColName(3) = "Category_Id"
        StrColName(4) = "Category_Description"
        StrColName(5) = "UOM_Id"
        StrColName(6) = "UOM_Description"
        StrColName(7) = "Tax_Id"
        StrColName(8) = "Tax_Description"
        StrColName(9) = "Tax_Percentage"
        StrColName(10) = "Brand"
        StrColName(11) = "Purchase_Rate"
        StrColName(12) = "Sales_Rate"
        StrColName(13) = "Openning_Balance"
        StrColName(14) = "Purchase_Qty"
        StrColName(15) = "Sales_Qty"
        StrColName(16) = "Qty_On_Hand"
        StrColName(17) = "Active"
        StrColName(18) = "ItemCode"
        StrColName(19) = "CheckBoxSerialNo"
        StrColName(20) = "Sec_Purchase_Rate"
        StrColName(21) = "SUOM_Description"
        StrColName(22) = "Snd_UOM"


        StrColCap(0) = "Product Id"
        StrColCap(1) = "Product Description"
        StrColCap(2) = "Product Code"
        StrColCap(3) = "Category Id"
        StrColCap(4) = "Category"
        StrColCap(5) = "UOM Id"
        StrColCap(6) = "UOM "
        StrColCap(7) = "Tax Id"
        StrColCap(8) = "Tax "
        StrColCap(9) = "Tax Percentage"
        StrColCap(10) = "Brand"
        StrColCap(11) = "Purchase Rate"
        StrColCap(12) = "Sales Rate"
        StrColCap(13) = "Openning Balance"
        StrColCap(14) = "Purchase Qty"
        StrColCap(15) = "Sales Qty"
        StrColCap(16) = "Stock Qty"
        StrColCap(17) = "Active"
        StrColCap(18) = "ItemCode"
        StrColCap(19) = "CheckBoxSerialNo"
        StrColCap(20) = "Sec_Purchase_Rate"
        StrColCap(21) = "SUOM_Description"
        StrColCap(22) = "Snd_UOM"


        ' Only Product Description (300), Category (80) and UOM (80) get a nonzero width; every
        ' other column is set to 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0


        ' The view and both quotation tables are comma-joined, with the join conditions in WHERE.
        ' No quotation column is selected and DISTINCT applies, so a product quoted several times
        ' yields one row as long as its other columns agree. Qty_On_Hand is the literal 0 in this
        ' query.
        HelpQry = " select distinct V.Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,V.UOM_Id, " & _
                 " UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " & _
                 " Sales_Qty,0 as Qty_On_Hand,Active,ItemCode,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM " & _
                 " from ELMEVEX_View_Product_Details_Stock as V,ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD Where 1=1 and " & _
                 " QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id "
        ' With the default empty StrCond the query is unchanged. Any filter must fit between the
        ' join conditions and the ORDER BY added next.
        HelpQry = HelpQry & StrCond
        ' Rows are sorted by description in ascending order. Because ORDER BY is appended after
        ' StrCond, StrCond cannot carry its own ORDER BY.
        HelpQry = HelpQry & " Order by Product_Details_Description "
        Dim help As New frmHelp
        ' When PopulateControls returns False the dialog is not shown, but HelpDT is still read
        ' below.
        If help.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) = True Then help.ShowDialog()
        ' The form is disposed before HelpDT is read, so the result depends only on HelpDT and not
        ' on the form's controls.
        help.Dispose()
        Try
            ' Only row 0 is copied, even if HelpDT holds more than one row. If HelpDT is Nothing,
            ' the access throws and the Catch handles it.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the fields are copied. If a later line throws, the Catch
                ' resets it to False.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Ret = True
                ' Val reads the leading numeric part of the value's text, for example "42" gives
                ' 42.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Product_Details_Id = Val(HelpDT.Rows(0)("Product_Details_Id"))
                ' Trim on a DBNull column throws InvalidCastException, which ends the copy in the
                ' Catch below; the optional text columns are read with & "" so a NULL there reads
                ' as empty text.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))
                ' Product_Details_Code is stored as a number through Val: "12AB" gives 12 and
                ' "AB12" gives 0.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Product_Details_Code = Val(HelpDT.Rows(0)("Product_Details_Code"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Category_Id = Val(HelpDT.Rows(0)("Category_Id"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Category_Description = Trim(HelpDT.Rows(0)("Category_Description") & "")
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.UOM_Id = Val(HelpDT.Rows(0)("UOM_Id"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description") & "")
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Tax_Id = Val(HelpDT.Rows(0)("Tax_Id"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Tax_Description = Trim(HelpDT.Rows(0)("Tax_Description") & "")
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Tax_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Brand = Trim(HelpDT.Rows(0)("Brand") & "")
                ' Format with "#0.00" always gives two decimals, for example 12.5 becomes "12.50"
                ' and 7 becomes "7.00". The decimal separator follows the current culture.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Purchase_Rate = Format(Val(HelpDT.Rows(0)("Purchase_Rate")), "#0.00")
                ' Sales_Rate is trimmed before Val, unlike Purchase_Rate. A NULL here therefore
                ' throws in Trim and ends the copy in the Catch.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Sales_Rate = Format(Val(Trim(HelpDT.Rows(0)("Sales_Rate"))), "#0.00")
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Openning_Balance = Val(HelpDT.Rows(0)("Openning_Balance"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Purchase_Qty = Val(HelpDT.Rows(0)("Purchase_Qty"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Sales_Qty = Val(HelpDT.Rows(0)("Sales_Qty"))
                ' The query selects 0 for this column, so this value is always 0.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Qty_On_Hand = Val(HelpDT.Rows(0)("Qty_On_Hand"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Active = Trim(HelpDT.Rows(0)("Active") & "")
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.ItemCode = Trim(HelpDT.Rows(0)("ItemCode") & "")
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.CheckBoxSerialNo = Trim(HelpDT.Rows(0)("CheckBoxSerialNo") & "")
                ' Sec_Purchase_Rate is trimmed as text without & "", so a NULL in this column
                ' throws.
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Sec_Purchase_Rate = Trim(HelpDT.Rows(0)("Sec_Purchase_Rate"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.Snd_UOM = Val(HelpDT.Rows(0)("Snd_UOM"))
                ELMEVEX_ProductDetailsHelp_StockFromQuotation.SUOM_Description = Trim(HelpDT.Rows(0)("SUOM_Description") & "")

            End If
        Catch ex As Exception
            ' ex.ToString shows the exception type, message and stack trace to the user.
            MsgBox(ex.ToString)
            ELMEVEX_ProductDetailsHelp_StockFromQuotation.Ret = False
        End Try
    End Function


    ''' <summary>
    ''' Returns every row left in HelpDT as parallel arrays indexed by row. ProductType only decides
    ''' the mode number passed to PopulateControls: 1 for "COLProduct", and 3 otherwise, including
    ''' the default empty string. StrDefText and StrCond work the same way as in the single-row
    ''' function.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeMutli
        ' Upper bound 26 gives 27 slots, and all of indexes 0 to 26 are filled below. As before,
        ' name, caption and width share an index.
        StrColName = New Object(26) {}
        StrColCap = New Object(26) {}
        StrColWidth = New Object(26) {}

        ' The quotation number and date come first here, so the product columns sit two places
        ' later than in the single-row layout.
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
        StrColName(26) = "RefNo"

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
        StrColCap(26) = "RefNo"


        ' The nonzero widths are at indexes 0, 1, 3, 4, 9, 19 and 20: quotation number and date,
        ' item code, description, UOM, stock quantity and Active.
        StrColWidth(0) = 80
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 300
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 80
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 100
        StrColWidth(20) = 100
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0

        ' Convert with style 103 turns the quotation date into 10-character dd/mm/yyyy text.
        ' Qty_On_Hand comes from the view's Stock column. Because quotation number, date and RefNo
        ' are inside DISTINCT, the same product on two quotations gives two rows.
        HelpQry = " select distinct QH.Quotation_No,Convert(varchar(10),QH.Quotation_Date,103) as Quotation_Date, V.Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,V.UOM_Id, " & _
                 " UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " & _
                 " Sales_Qty,Stock as Qty_On_Hand,Active,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM,ConQty,qh.RefNo " & _
                 " from ELMEVEX_View_Product_Details_Stock as V,ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD Where 1=1 and " & _
                 " QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id "
        HelpQry = HelpQry & StrCond
        ' Rows are sorted by description in descending order, the reverse of the single-row
        ' function.
        HelpQry = HelpQry & " Order by Product_Details_Description desc"
        Dim help As New frmHelpmulti
        ' The single-row function passes an extra True argument to PopulateControls; this form
        ' gets only four arguments.
        If ProductType = "COLProduct" Then
            If help.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText)) = True Then help.ShowDialog()
        Else
            If help.PopulateControls(3, "Product Details Help", 1, Trim(StrDefText)) = True Then help.ShowDialog()
        End If
        help.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' RowCnt is the upper bound, not the row count. With 3 rows, RowCnt is 2, each
                ' ReDim makes slots 0 to 2, and the loop runs from 0 to 2.
                Dim RowCnt As Integer = HelpDT.Rows.Count - 1
                ' ReDim without Preserve creates new arrays on the return value, so every array
                ' has exactly RowCnt + 1 slots before the loop writes them.
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Quotationno(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Quoatatiodate(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Product_Details_Id(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Product_Details_Description(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Product_Details_Code(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Category_Id(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Category_Description(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.UOM_Id(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.UOM_Description(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Tax_Id(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Tax_Description(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Tax_Percentage(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Brand(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Purchase_Rate(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Sales_Rate(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.VAT_Percentage(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Openning_Balance(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Purchase_Qty(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Sales_Qty(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Qty_On_Hand(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Active(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.ItemCode(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.CheckBoxSerialNo(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Sec_Purchase_Rate(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Snd_UOM(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.SUOM_Description(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.ConQty(RowCnt)
                ReDim ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.RefNo(RowCnt)

                ' Row i of HelpDT fills slot i of every array, so one index across all arrays
                ' describes one selected row.
                For i As Integer = 0 To RowCnt
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Product_Details_Id(i) = Val(HelpDT.Rows(i)("Product_Details_Id"))
                    ' In this loop the text columns are trimmed without & "". A NULL in any of
                    ' them throws InvalidCastException and stops the loop at that row.
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Product_Details_Description(i) = Trim(HelpDT.Rows(i)("Product_Details_Description"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Product_Details_Code(i) = Val(HelpDT.Rows(i)("Product_Details_Code"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Category_Id(i) = Val(HelpDT.Rows(i)("Category_Id"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Category_Description(i) = Trim(HelpDT.Rows(i)("Category_Description"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.UOM_Id(i) = Val(HelpDT.Rows(i)("UOM_Id"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.UOM_Description(i) = Trim(HelpDT.Rows(i)("UOM_Description"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Tax_Id(i) = Val(HelpDT.Rows(i)("Tax_Id"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Tax_Description(i) = Trim(HelpDT.Rows(i)("Tax_Description"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Tax_Percentage(i) = Val(HelpDT.Rows(i)("Tax_Percentage"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Brand(i) = Trim(HelpDT.Rows(i)("Brand"))
                    ' As in the single-row function, "#0.00" formats the rate with two decimals,
                    ' for example 3.456 becomes "3.46".
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Purchase_Rate(i) = Format(Val(HelpDT.Rows(i)("Purchase_Rate")), "#0.00")
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Sales_Rate(i) = Format(Val(Trim(HelpDT.Rows(i)("Sales_Rate"))), "#0.00")
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Openning_Balance(i) = Val(HelpDT.Rows(i)("Openning_Balance"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Purchase_Qty(i) = Val(HelpDT.Rows(i)("Purchase_Qty"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Sales_Qty(i) = Val(HelpDT.Rows(i)("Sales_Qty"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Qty_On_Hand(i) = Val(HelpDT.Rows(i)("Qty_On_Hand"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Active(i) = Trim(HelpDT.Rows(i)("Active"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.ItemCode(i) = Trim(HelpDT.Rows(i)("ItemCode"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.CheckBoxSerialNo(i) = Trim(HelpDT.Rows(i)("CheckBoxSerialNo"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Sec_Purchase_Rate(i) = Trim(HelpDT.Rows(i)("Sec_Purchase_Rate"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Snd_UOM(i) = Val(HelpDT.Rows(i)("Snd_UOM"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.SUOM_Description(i) = Trim(HelpDT.Rows(i)("SUOM_Description"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.ConQty(i) = Trim(HelpDT.Rows(i)("ConQty"))
                    ' Quotation_No goes through Val, so any non-numeric suffix is dropped.
                    ' Quotation_Date is kept as the dd/mm/yyyy text built in the query.
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Quotationno(i) = Val(HelpDT.Rows(i)("Quotation_No"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Quoatatiodate(i) = Trim(HelpDT.Rows(i)("Quotation_Date"))
                    ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.RefNo(i) = Trim(HelpDT.Rows(i)("RefNo"))

                Next
                ' Ret is set only after every row has been copied. A failure in the loop therefore
                ' leaves Ret unset by this method.
                ELMEVEX_ProductDetailsHelp_StockFromQuotationMulti.Ret = True
            End If
        Catch ex As Exception
            ' Unlike the single-row function, this Catch does not touch Ret. The arrays stay
            ' sized, and the slots from the failing row onward keep their default values.
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
