' Lets the user pick proforma invoice lines from a help dialog and returns the chosen lines as
' parallel arrays in an ELMEVEX_PITypeMutli. The method first fills the class's column name,
' caption and width arrays and the HelpQry text, then builds a frmHelpmulti dialog, shows it, and
' disposes it. After the dialog closes, it reads the rows from HelpDT, one array slot per row. The
' order matters: set-up, then dialog, then read-back. The method never fills HelpDT itself.
Namespace ELMEVEX
Partial Public Class clsGblSearch
    Public Function ELMEVEX_GetFromPIMultihelpZ(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_PITypeMutli
        ' ReDim with upper bound 44 gives 45 slots, indices 0 to 44. Only 0 to 43 are assigned
        ' below. Any column added to the query needs a slot in all three arrays.
        ReDim StrColName(44)
        ReDim StrColCap(44)
        ReDim StrColWidth(44)


        ' Each name must match a column alias in HelpQry exactly, for example V.UOM_Id is aliased
        ' PriUOM_Id and QD.UOM_Id is aliased Act_UOMId, because the loop below reads HelpDT by
        ' these same names.
        StrColName(0) = "Quotation_No" : StrColName(1) = "Quotation_Date"
        StrColName(2) = "Product_Details_Id" : StrColName(3) = "ItemCode"
        StrColName(4) = "Product_Details_Description" : StrColName(5) = "Product_Details_Code"
        StrColName(6) = "PHSNCode" : StrColName(7) = "Category_Id" : StrColName(8) = "Category_Description"
        StrColName(9) = "PriUOM_Id" : StrColName(10) = "Pri_UOmDesc"
        StrColName(11) = "Tax_Id" : StrColName(12) = "Tax_Description" : StrColName(13) = "Tax_Percentage"
        StrColName(14) = "Purchase_Rate" : StrColName(15) = "Sales_Rate" : StrColName(16) = "Openning_Balance"
        StrColName(17) = "Purchase_Qty" : StrColName(18) = "Sales_Qty" : StrColName(19) = "Active" : StrColName(20) = "CheckBoxSerialNo"
        StrColName(21) = "Sec_Purchase_Rate" : StrColName(22) = "SUOM_Description" : StrColName(23) = "Snd_UOM_Id"
        StrColName(24) = "ConQty" : StrColName(25) = "Quantity" : StrColName(26) = "Rate" : StrColName(27) = "UOMtype"
        StrColName(28) = "Quotation_Detail_Id" : StrColName(29) = "DisPer" : StrColName(30) = "DisAmt"
        StrColName(31) = "ExcisePer" : StrColName(32) = "ExciseLedger" : StrColName(33) = "VatDesc"
        StrColName(34) = "ExciseId"
        StrColName(35) = "Act_UOMId" : StrColName(36) = "Act_UOmDesc"
        StrColName(37) = "LpoNo" : StrColName(38) = "Quotation_Id" : StrColName(39) = "OtherDesc" : StrColName(40) = "LpoDate"
        StrColName(41) = "Amount" : StrColName(42) = "MRP_Rate" : StrColName(43) = "ProductMRP"

        ' Captions line up with StrColName by index, so moving an entry in one array means moving
        ' it in the other two as well.
        StrColCap(0) = "PI_No" : StrColCap(1) = "PI_Date"
        StrColCap(2) = "Product Id" : StrColCap(3) = "ItemCode"
        StrColCap(4) = "Product Description" : StrColCap(5) = "Product Code"
        StrColCap(6) = "PHSNCode"
        StrColCap(7) = "Category Id" : StrColCap(8) = "Category"
        StrColCap(9) = "UOM Id" : StrColCap(10) = "UOM "
        StrColCap(11) = "Tax Id" : StrColCap(12) = "Tax " : StrColCap(13) = "Tax Percentage"
        StrColCap(14) = "Purchase Rate" : StrColCap(15) = "Sales Rate" : StrColCap(16) = "Openning Balance"
        StrColCap(17) = "Purchase Qty" : StrColCap(18) = "Sales Qty" : StrColCap(19) = "Active" : StrColCap(20) = "CheckBoxSerialNo"
        StrColCap(21) = "Sec_Purchase_Rate" : StrColCap(22) = "SUOM_Description" : StrColCap(23) = "Snd_UOM"
        StrColCap(24) = "ConQty" : StrColCap(25) = "Quantity" : StrColCap(26) = "Rate" : StrColCap(27) = "UOMtype"
        StrColCap(28) = "Quotation_Detail_Id" : StrColCap(29) = "DisPer" : StrColCap(30) = "DisAmt"
        StrColCap(31) = "ExcisePer" : StrColCap(32) = "ExciseLedger" : StrColCap(33) = "VatDesc"
        StrColCap(34) = "ExciseId"
        StrColCap(35) = "Act_UOMId" : StrColCap(36) = "Act_UOmDesc"
        StrColCap(37) = "LpoNo" : StrColCap(38) = "Quotation_Id" : StrColCap(39) = "OtherDesc" : StrColCap(40) = "LpoDate"
        StrColCap(41) = "Amount" : StrColCap(42) = "MRP_Rate" : StrColCap(43) = "ProductMRP"

        ' Only six entries get a nonzero width: 0, 1, 4, 8, 25 and 26 (number, date, description,
        ' category, quantity, rate). Every other column, ids included, is carried at width 0.
        StrColWidth(0) = 80 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 0
        StrColWidth(4) = 300 : StrColWidth(5) = 0 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 120 : StrColWidth(9) = 0
        StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0
        StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0
        StrColWidth(20) = 0 : StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 80
        StrColWidth(26) = 80 : StrColWidth(27) = 0 : StrColWidth(28) = 0 : StrColWidth(29) = 0 : StrColWidth(30) = 0
        StrColWidth(31) = 0 : StrColWidth(32) = 0 : StrColWidth(33) = 0 : StrColWidth(34) = 0 : StrColWidth(35) = 0 : StrColWidth(36) = 0
        StrColWidth(37) = 0 : StrColWidth(38) = 0 : StrColWidth(39) = 0 : StrColWidth(40) = 0 : StrColWidth(41) = 0 : StrColWidth(42) = 0 : StrColWidth(43) = 0

        ' Product view, header and detail are inner-joined through the WHERE clause. The customer
        ' master is left-joined twice: once on QD.TaxId for VatDesc and once on QD.ExciseId for
        ' ExciseLedger. The UOM master is also left-joined. Date style 103 turns dates into
        ' dd/mm/yyyy text. isnull gives '' or 0 for the wrapped columns.
        HelpQry = " select distinct  QH.Quotation_No,Convert(varchar(10),QH.Quotation_Date,103) as Quotation_Date,V.Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,PHSNCode,Category_Id,Category_Description,V.UOM_Id as PriUOM_Id, " &
                 " V.UOM_Description as Pri_UOmDesc,Tax_Id,Tax_Description,Tax_Percentage,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " &
                 " Sales_Qty,V.Active,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description, V.Snd_UOM as Snd_UOM_Id,ConQty,QD.Quantity,QD.Rate ,qd.UOMtype,qd.Quotation_Detail_Id,QD.DisPer,QD.DisAmt,QD.ExcisePer,isnull(CMM.Customer_Name,'') as ExciseLedger,isnull(CM.Customer_Name,'') as VatDesc,QD.ExciseId,QD.UOM_Id as Act_UOMId,UM.UOM_Description as Act_UOmDesc,LpoNo,qh.Quotation_Id,isnull(QD.OtherDesc,'') as OtherDesc,Convert(varchar(10),QH.LpoDate,103) as LpoDate,QD.Amount,ISNULL(QD.MRP_Rate,0) AS MRP_Rate, ISNULL(V.MRP_Rate,0) AS ProductMRP " &
                 " from ELMEVEX_View_Product_Details as V ,ELMEVEX_ProformaInvoice_Header as QH, " &
                 " ELMEVEX_ProformaInvoice_Detail as QD Left outer join Elmevex_Customer_Mst as CM on(CM.Customer_Id=QD.TaxId) Left outer join Elmevex_Customer_Mst as CMM on(CMM.Customer_Id=QD.ExciseId) left outer join ELMEVEX_UOM_Mst as UM on(UM.UOM_Id=QD.UOM_Id) Where 1=1 and " &
                 " QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id "
        ' StrCond is appended as raw text right after the join conditions and before ORDER BY. It
        ' must be empty or begin with a space and AND, such as " and QH.Quotation_Id=5".
        HelpQry = HelpQry & StrCond
        ' Lines are sorted by highest quotation id first, and within one quotation by ascending
        ' detail id, so a document's lines stay grouped in entry order.
        HelpQry = HelpQry & " Order by quotation_id desc ,Quotation_Detail_Id asc"

        Dim ty As New ELMEVEX_PITypeMutli
        Dim Ctrl As New frmHelpmulti
        ' Only the exact string "COLProduct" picks mode 4. Any other value, including the empty
        ' default, picks mode 0. The dialog is shown only when PopulateControls returns True.
        If ProductType = "COLProduct" Then
            If Ctrl.PopulateControls(4, "Product Details Help", 1, Trim(StrDefText)) = True Then
                Ctrl.ShowDialog()
            End If
        Else
            If Ctrl.PopulateControls(0, "Product Details Help", 1, Trim(StrDefText)) = True Then
                Ctrl.ShowDialog()
            End If
        End If
        ' The form is disposed on both paths, whether or not it was shown, before HelpDT is read.
        Ctrl.Dispose()
        Try
            ' The Integer row count is coerced to Boolean, so any nonzero count enters the block.
            ' With zero rows, ty comes back with unallocated arrays and Ret left at its default.
            If HelpDT.Rows.Count Then
                ' Every array is sized to row count minus one, so three rows give indices 0 to 2,
                ' the same range the loop uses. Brand and VAT_Percentage are allocated here but
                ' not written in the loop.
                ReDim ty.Product_Details_Id(HelpDT.Rows.Count - 1)
                ReDim ty.Product_Details_Description(HelpDT.Rows.Count - 1)
                ReDim ty.Product_Details_Code(HelpDT.Rows.Count - 1)
                ReDim ty.P_HsnCode(HelpDT.Rows.Count - 1)
                ReDim ty.Category_Id(HelpDT.Rows.Count - 1)
                ReDim ty.Category_Description(HelpDT.Rows.Count - 1)
                ReDim ty.UOM_Id(HelpDT.Rows.Count - 1)
                ReDim ty.UOM_Description(HelpDT.Rows.Count - 1)
                ReDim ty.Tax_Id(HelpDT.Rows.Count - 1)
                ReDim ty.Tax_Description(HelpDT.Rows.Count - 1)
                ReDim ty.Tax_Percentage(HelpDT.Rows.Count - 1)
                ReDim ty.Brand(HelpDT.Rows.Count - 1)
                ReDim ty.Purchase_Rate(HelpDT.Rows.Count - 1)
                ReDim ty.Sales_Rate(HelpDT.Rows.Count - 1)
                ReDim ty.VAT_Percentage(HelpDT.Rows.Count - 1)
                ReDim ty.Openning_Balance(HelpDT.Rows.Count - 1)
                ReDim ty.Purchase_Qty(HelpDT.Rows.Count - 1)
                ReDim ty.Sales_Qty(HelpDT.Rows.Count - 1)
                ReDim ty.Active(HelpDT.Rows.Count - 1)
                ReDim ty.ItemCode(HelpDT.Rows.Count - 1)

                ReDim ty.CheckBoxSerialNo(HelpDT.Rows.Count - 1)
                ReDim ty.Sec_Purchase_Rate(HelpDT.Rows.Count - 1)
                ReDim ty.Snd_UOM(HelpDT.Rows.Count - 1)
                ReDim ty.SUOM_Description(HelpDT.Rows.Count - 1)
                ReDim ty.ConQty(HelpDT.Rows.Count - 1)
                ReDim ty.Quotationno(HelpDT.Rows.Count - 1)
                ReDim ty.Quoatatiodate(HelpDT.Rows.Count - 1)
                ReDim ty.Quotationno(HelpDT.Rows.Count - 1)
                ReDim ty.Quoatatiodate(HelpDT.Rows.Count - 1)
                ReDim ty.Quotation_Qty(HelpDT.Rows.Count - 1)
                ReDim ty.Quotation_Rate(HelpDT.Rows.Count - 1)
                ReDim ty.UOMtype(HelpDT.Rows.Count - 1)
                ReDim ty.DutyPer(HelpDT.Rows.Count - 1)
                ReDim ty.DutyLedger(HelpDT.Rows.Count - 1)
                ReDim ty.DisPer(HelpDT.Rows.Count - 1)
                ReDim ty.ExciseId(HelpDT.Rows.Count - 1)


                ReDim ty.DisAmt(HelpDT.Rows.Count - 1)
                ReDim ty.VatLedger(HelpDT.Rows.Count - 1)
                ReDim ty.Act_UOMId(HelpDT.Rows.Count - 1)
                ReDim ty.Act_UOMDes(HelpDT.Rows.Count - 1)

                ReDim ty.Lpono(HelpDT.Rows.Count - 1)
                ReDim ty.Quotation_Id(HelpDT.Rows.Count - 1)
                ReDim ty.OtherDesc(HelpDT.Rows.Count - 1)
                ReDim ty.LpoDate(HelpDT.Rows.Count - 1)
                ReDim ty.Amount(HelpDT.Rows.Count - 1)
                ReDim ty.mrpRate(HelpDT.Rows.Count - 1)
                ReDim ty.ProductMRP(HelpDT.Rows.Count - 1)
                ReDim ty.Quotation_Detail_Id(HelpDT.Rows.Count - 1)
                ' Copies row J of HelpDT into slot J of each array. Val turns numeric columns into
                ' Double, and Trim turns text columns into String.
                For J = 0 To HelpDT.Rows.Count - 1
                    ty.Product_Details_Id(J) = Val(HelpDT.Rows(J).Item("Product_Details_Id"))
                    ty.Product_Details_Description(J) = Trim(HelpDT.Rows(J).Item("Product_Details_Description"))
                    ty.P_HsnCode(J) = Trim(HelpDT.Rows(J).Item("PHSNCode"))
                    ' The code is read with Val, so only leading digits survive: "12AB" becomes 12
                    ' and "AB12" becomes 0.
                    ty.Product_Details_Code(J) = Val(HelpDT.Rows(J).Item("Product_Details_Code"))
                    ty.Category_Id(J) = Val(HelpDT.Rows(J).Item("Category_Id"))
                    ty.Category_Description(J) = Trim(HelpDT.Rows(J).Item("Category_Description"))
                    ty.UOM_Id(J) = Val(HelpDT.Rows(J).Item("PriUOM_Id"))
                    ty.UOM_Description(J) = Trim(HelpDT.Rows(J).Item("Pri_UOmDesc"))
                    ty.Tax_Id(J) = Val(HelpDT.Rows(J).Item("Tax_Id"))
                    ty.Tax_Description(J) = Trim(HelpDT.Rows(J).Item("Tax_Description"))
                    ty.Tax_Percentage(J) = Val(HelpDT.Rows(J).Item("Tax_Percentage"))
                    ' Rates are stored as formatted text with two decimals: 12.5 becomes "12.50"
                    ' and 0 becomes "0.00".
                    ty.Purchase_Rate(J) = Format(Val(HelpDT.Rows(J).Item("Purchase_Rate")), "#0.00")
                    ty.Sales_Rate(J) = Format(Val(Trim(HelpDT.Rows(J).Item("Sales_Rate"))), "#0.00")
                    ty.Openning_Balance(J) = Val(HelpDT.Rows(J).Item("Openning_Balance"))
                    ty.Purchase_Qty(J) = Val(HelpDT.Rows(J).Item("Purchase_Qty"))
                    ty.Sales_Qty(J) = Val(HelpDT.Rows(J).Item("Sales_Qty"))
                    ty.Active(J) = Trim(HelpDT.Rows(J).Item("Active"))
                    ty.ItemCode(J) = Trim(HelpDT.Rows(J).Item("ItemCode"))

                    ty.CheckBoxSerialNo(J) = Trim(HelpDT.Rows(J).Item("CheckBoxSerialNo"))
                    ty.Sec_Purchase_Rate(J) = Trim(HelpDT.Rows(J).Item("Sec_Purchase_Rate"))
                    ty.Snd_UOM(J) = Val(HelpDT.Rows(J).Item("Snd_UOM_Id"))
                    ty.SUOM_Description(J) = Trim(HelpDT.Rows(J).Item("SUOM_Description"))
                    ty.ConQty(J) = Val(HelpDT.Rows(J).Item("ConQty"))
                    ' Quotation_No also passes through Val. The date comes back as dd/mm/yyyy text
                    ' from the query's style 103 conversion.
                    ty.Quotationno(J) = Val(HelpDT.Rows(J).Item("Quotation_No"))
                    ty.Quoatatiodate(J) = Trim(HelpDT.Rows(J).Item("Quotation_Date"))


                    ' Detail quantity and rate go into Quotation_Qty and Quotation_Rate. ExcisePer
                    ' goes into DutyPer below, and the names differ from the query aliases.
                    ty.Quotation_Qty(J) = Val(HelpDT.Rows(J).Item("Quantity"))
                    ty.Quotation_Rate(J) = Val(HelpDT.Rows(J).Item("Rate"))
                    ty.UOMtype(J) = Trim(HelpDT.Rows(J).Item("UOMtype"))
                    ' VatDesc and ExciseLedger are customer names from the two left joins, wrapped
                    ' in isnull, so an unmatched id yields an empty string rather than DBNull.
                    ty.VatLedger(J) = Trim(HelpDT.Rows(J).Item("VatDesc"))
                    ty.DutyLedger(J) = Trim(HelpDT.Rows(J).Item("ExciseLedger"))
                    ty.DutyPer(J) = Val(HelpDT.Rows(J).Item("ExcisePer"))
                    ty.DisAmt(J) = Val(HelpDT.Rows(J).Item("DisAmt"))
                    ty.DisPer(J) = Val(HelpDT.Rows(J).Item("DisPer"))
                    ty.ExciseId(J) = Val(HelpDT.Rows(J).Item("ExciseId"))
                    ty.Act_UOMId(J) = Val(HelpDT.Rows(J).Item("Act_UOMId"))
                    ' Act_UOmDesc, LpoNo and LpoDate are not wrapped in isnull. A NULL in one of
                    ' them reaches Trim as DBNull, the conversion throws, and the Catch below
                    ' takes over with earlier slots already filled.
                    ty.Act_UOMDes(J) = Trim(HelpDT.Rows(J).Item("Act_UOmDesc"))
                    ty.Lpono(J) = Trim(HelpDT.Rows(J).Item("LpoNo"))
                    ty.Quotation_Id(J) = Val(HelpDT.Rows(J).Item("Quotation_Id"))
                    ty.OtherDesc(J) = Trim(HelpDT.Rows(J).Item("OtherDesc"))
                    ty.LpoDate(J) = Trim(HelpDT.Rows(J).Item("LpoDate"))
                    ty.Amount(J) = Trim(HelpDT.Rows(J).Item("Amount"))
                    ty.mrpRate(J) = Val(HelpDT.Rows(J).Item("MRP_Rate"))
                    ty.ProductMRP(J) = Val(HelpDT.Rows(J).Item("ProductMRP"))
                    ty.Quotation_Detail_Id(J) = Val(HelpDT.Rows(J).Item("Quotation_Detail_Id"))

                Next
                ' Ret becomes True only after every row is copied without an exception, so callers
                ' can use it to tell a full result from an empty or interrupted one.
                ty.Ret = True
            End If
        Catch ex As Exception
            ' Any exception in the read-back, such as a missing column name or a DBNull
            ' conversion, is shown in a message box and not rethrown. Execution falls through to
            ' return ty.
            MsgBox(ex.ToString)
        End Try
        ' ty is returned on every path: filled with Ret True, unallocated on zero rows, or partly
        ' filled after an exception.
        Return ty
    End Function
End Class
End Namespace
