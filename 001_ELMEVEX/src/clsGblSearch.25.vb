' Runs two pick-lists: each sets the shared column arrays (StrColName, StrColCap, StrColWidth) and
' the shared query text HelpQry, opens a modal help form, disposes it, and then copies the rows
' left in the shared HelpDT table into a return structure. The first lists quotation lines joined
' to product, customer and unit data and copies every row into parallel arrays; the second lists
' terms-and-conditions headers with their company and copies only the first row. The arrays and
' HelpQry must be set before PopulateControls is called, and HelpDT is read only after the form is
' gone.
Option Strict Off
Option Explicit On

Namespace ELMEVEX
Partial Public Class clsGblSearch
    'Quotation GetPrdouctdetails
    Public Function ELMEVEX_GetFromQuotationMultihelpZ(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeMutli
        ' ReDim without Preserve throws away whatever an earlier help call left in these shared
        ' arrays; each now has 37 slots (0 to 36), and slot i of all three describes the same
        ' column.
        ReDim StrColName(36) : ReDim StrColCap(36) : ReDim StrColWidth(36)

        ' Names line up by index with the captions and widths below, so adding a column means
        ' extending all three arrays and the ReDim sizes together.
        StrColName(0) = "Quotation_No" : StrColName(1) = "Quotation_Date" : StrColName(2) = "Product_Details_Id" : StrColName(3) = "ItemCode" : StrColName(4) = "Product_Details_Description" : StrColName(5) = "Product_Details_Code"
        StrColName(6) = "Category_Id" : StrColName(7) = "Category_Description" : StrColName(8) = "PriUOM_Id" : StrColName(9) = "Pri_UOmDesc" : StrColName(10) = "Tax_Id" : StrColName(11) = "Tax_Description"
        StrColName(12) = "Tax_Percentage" : StrColName(13) = "Purchase_Rate" : StrColName(14) = "Sales_Rate" : StrColName(15) = "Openning_Balance" : StrColName(16) = "Purchase_Qty" : StrColName(17) = "Sales_Qty"
        StrColName(18) = "Active" : StrColName(19) = "CheckBoxSerialNo" : StrColName(20) = "Sec_Purchase_Rate" : StrColName(21) = "SUOM_Description" : StrColName(22) = "Snd_UOM" : StrColName(23) = "ConQty" : StrColName(24) = "Quantity" : StrColName(25) = "Rate" : StrColName(26) = "UOMtype" : StrColName(27) = "Quotation_Detail_Id" : StrColName(28) = "DisPer" : StrColName(29) = "DisAmt" : StrColName(30) = "ExcisePer" : StrColName(31) = "ExciseLedger" : StrColName(32) = "VatDesc" : StrColName(33) = "ExciseId" : StrColName(34) = "Act_UOMId" : StrColName(35) = "Act_UOmDesc" : StrColName(36) = "RefNo"

        StrColCap(0) = "Quotation_No" : StrColCap(1) = "Quotation_Date" : StrColCap(2) = "Product Id" : StrColCap(3) = "ItemCode" : StrColCap(4) = "Product Description" : StrColCap(5) = "Product Code"
        StrColCap(6) = "Category Id" : StrColCap(7) = "Category" : StrColCap(8) = "UOM Id" : StrColCap(9) = "UOM " : StrColCap(10) = "Tax Id" : StrColCap(11) = "Tax " : StrColCap(12) = "Tax Percentage"
        StrColCap(13) = "Purchase Rate" : StrColCap(14) = "Sales Rate" : StrColCap(15) = "Openning Balance" : StrColCap(16) = "Purchase Qty" : StrColCap(17) = "Sales Qty" : StrColCap(18) = "Active"
        StrColCap(19) = "CheckBoxSerialNo" : StrColCap(20) = "Sec_Purchase_Rate" : StrColCap(21) = "SUOM_Description" : StrColCap(22) = "Snd_UOM" : StrColCap(23) = "ConQty"
        StrColCap(24) = "Quantity" : StrColCap(25) = "Rate" : StrColCap(26) = "UOMtype" : StrColCap(27) = "Quotation_Detail_Id"
        StrColCap(28) = "DisPer" : StrColCap(29) = "DisAmt" : StrColCap(30) = "ExcisePer" : StrColCap(31) = "ExciseLedger" : StrColCap(32) = "VatDesc" : StrColCap(33) = "ExciseId" : StrColCap(34) = "Act_UOMId" : StrColCap(35) = "Act_UOmDesc" : StrColCap(36) = "RefNo"

        ' Only columns 0, 1, 3, 4, 9, 20, 25 and 26 get a nonzero width; every other column is
        ' given width 0.
        StrColWidth(0) = 80 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 300 : StrColWidth(5) = 0
        StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 80 : StrColWidth(10) = 0 : StrColWidth(11) = 0
        StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0
        StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 120 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0 : StrColWidth(24) = 0 : StrColWidth(25) = 80 : StrColWidth(26) = 80 : StrColWidth(27) = 0
        StrColWidth(28) = 0 : StrColWidth(29) = 0 : StrColWidth(30) = 0 : StrColWidth(31) = 0 : StrColWidth(32) = 0 : StrColWidth(33) = 0 : StrColWidth(34) = 0 : StrColWidth(35) = 0 : StrColWidth(36) = 0

        ' Header and detail are joined in the WHERE clause, and the customer and unit tables by
        ' left outer joins; isnull turns a missing tax or excise customer into an empty name,
        ' while Act_UOmDesc can still come back NULL. Style 103 formats the date as dd/mm/yyyy,
        ' and "1=1" lets every later condition begin with " and".
        HelpQry = " select distinct  QH.Quotation_No,Convert(varchar(10),QH.Quotation_Date,103) as Quotation_Date,V.Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,V.UOM_Id as PriUOM_Id, " _
         & " V.UOM_Description as Pri_UOmDesc,Qd.TaxId As Tax_Id,Tax_Description,Tax_Percentage,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " _
         & " Sales_Qty,V.Active,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description, V.Snd_UOM as Snd_UOM_Id,ConQty,QD.Quantity,QD.Rate ,qd.UOMtype,qd.Quotation_Detail_Id,QD.DisPer,QD.DisAmt,QD.ExcisePer,isnull(CMM.Customer_Name,'') as ExciseLedger,isnull(CM.Customer_Name,'') as VatDesc,QD.ExciseId,QD.UOM_Id as Act_UOMId,UM.UOM_Description as Act_UOmDesc,RefNo from ELMEVEX_View_Product_Details as V ,ELMEVEX_Quotation_Header as QH, " _
        & " ELMEVEX_Quotation_Detail as QD Left outer join Elmevex_Customer_Mst as CM on(CM.Customer_Id=QD.TaxId) Left outer join Elmevex_Customer_Mst as CMM on(CMM.Customer_Id=QD.ExciseId) left outer join ELMEVEX_UOM_Mst as UM on(UM.UOM_Id=QD.UOM_Id) Where 1=1 and  QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id "

        ' StrCond is pasted in verbatim, so it must start with " and ...". Rows sort by detail id
        ' first, so quotation number only orders rows that share a detail id.
        HelpQry = HelpQry & StrCond & " Order by qd.Quotation_Detail_Id asc,QH.Quotation_No desc"
        Dim myType As New ELMEVEX_ProductDetailsTypeMutli
        Dim frmHelp_Renamed As New frmHelpmulti

        ' The two branches differ only in the first argument to PopulateControls (1 for
        ' "COLProduct", 18 otherwise).
        If ProductType = "COLProduct" Then
            ' The dialog opens only when PopulateControls returns True, but HelpDT is read below
            ' in either case.
            If frmHelp_Renamed.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText)) = True Then
                frmHelp_Renamed.ShowDialog()
            End If
        Else
            If frmHelp_Renamed.PopulateControls(18, "Product Details Help", 1, Trim(StrDefText)) = True Then
                frmHelp_Renamed.ShowDialog()
            End If
        End If
        ' Disposed before the results are read, so the selection has to be taken from HelpDT, not
        ' from the form.
        frmHelp_Renamed.Dispose()

        Try

            ' With no rows, no array is allocated and Ret keeps the value it had on creation.
            If Not HelpDT.Rows.Count = 0 Then

                ' Every array is sized to the row count; for 3 rows, ReDim (2) gives indices 0 to
                ' 2, matching the loop below.
                ReDim myType.Product_Details_Id(HelpDT.Rows.Count - 1)
                ReDim myType.Product_Details_Description(HelpDT.Rows.Count - 1)
                ReDim myType.Product_Details_Code(HelpDT.Rows.Count - 1)
                ReDim myType.Category_Id(HelpDT.Rows.Count - 1)
                ReDim myType.Category_Description(HelpDT.Rows.Count - 1)
                ReDim myType.UOM_Id(HelpDT.Rows.Count - 1)
                ReDim myType.UOM_Description(HelpDT.Rows.Count - 1)
                ReDim myType.Tax_Id(HelpDT.Rows.Count - 1)
                ReDim myType.Tax_Description(HelpDT.Rows.Count - 1)
                ReDim myType.Tax_Percentage(HelpDT.Rows.Count - 1)
                ReDim myType.Brand(HelpDT.Rows.Count - 1)
                ReDim myType.Purchase_Rate(HelpDT.Rows.Count - 1)
                ReDim myType.Sales_Rate(HelpDT.Rows.Count - 1)
                ReDim myType.VAT_Percentage(HelpDT.Rows.Count - 1)
                ReDim myType.Openning_Balance(HelpDT.Rows.Count - 1)
                ReDim myType.Purchase_Qty(HelpDT.Rows.Count - 1)
                ReDim myType.Sales_Qty(HelpDT.Rows.Count - 1)
                ReDim myType.Active(HelpDT.Rows.Count - 1)
                ReDim myType.ItemCode(HelpDT.Rows.Count - 1)
                ReDim myType.CheckBoxSerialNo(HelpDT.Rows.Count - 1)
                ReDim myType.Sec_Purchase_Rate(HelpDT.Rows.Count - 1)
                ReDim myType.Snd_UOM(HelpDT.Rows.Count - 1)
                ReDim myType.SUOM_Description(HelpDT.Rows.Count - 1)
                ReDim myType.ConQty(HelpDT.Rows.Count - 1)

                ReDim myType.Quotationno(HelpDT.Rows.Count - 1)
                ReDim myType.Quoatatiodate(HelpDT.Rows.Count - 1)

                ReDim myType.Quotationno(HelpDT.Rows.Count - 1)
                ReDim myType.Quoatatiodate(HelpDT.Rows.Count - 1)
                ReDim myType.Quotation_Qty(HelpDT.Rows.Count - 1)
                ReDim myType.Quotation_Rate(HelpDT.Rows.Count - 1)
                ReDim myType.UOMtype(HelpDT.Rows.Count - 1)

                ReDim myType.DutyPer(HelpDT.Rows.Count - 1)
                ReDim myType.DutyLedger(HelpDT.Rows.Count - 1)
                ReDim myType.DisPer(HelpDT.Rows.Count - 1)
                ReDim myType.ExciseId(HelpDT.Rows.Count - 1)

                ReDim myType.DisAmt(HelpDT.Rows.Count - 1)
                ReDim myType.VatLedger(HelpDT.Rows.Count - 1)

                ReDim myType.Act_UOMId(HelpDT.Rows.Count - 1)
                ReDim myType.Act_UOMDes(HelpDT.Rows.Count - 1)
                ReDim myType.RefNo(HelpDT.Rows.Count - 1)
                For I As Integer = 0 To HelpDT.Rows.Count - 1

                    ' Val reads the leading number and stops at the first other character: "12AB"
                    ' gives 12 and "AB" gives 0.
                    myType.Product_Details_Id(I) = Val(HelpDT.Rows(I)("Product_Details_Id"))
                    myType.Product_Details_Description(I) = Trim(HelpDT.Rows(I)("Product_Details_Description"))
                    myType.Product_Details_Code(I) = Val(HelpDT.Rows(I)("Product_Details_Code"))
                    myType.Category_Id(I) = Val(HelpDT.Rows(I)("Category_Id"))
                    myType.Category_Description(I) = Trim(HelpDT.Rows(I)("Category_Description"))

                    myType.UOM_Id(I) = Val(HelpDT.Rows(I)("PriUOM_Id"))
                    myType.UOM_Description(I) = Trim(HelpDT.Rows(I)("Pri_UOmDesc"))
                    myType.Tax_Id(I) = Val(HelpDT.Rows(I)("Tax_Id"))
                    ' ToString turns a DBNull into an empty string; the plain Trim calls convert
                    ' late-bound, and a DBNull there raises an exception that ends the loop in the
                    ' Catch.
                    myType.Tax_Description(I) = Trim(HelpDT.Rows(I)("Tax_Description").ToString)


                    myType.Tax_Percentage(I) = Val(HelpDT.Rows(I)("Tax_Percentage"))
                    ' Format with "#0.00" always keeps two decimals and at least one integer
                    ' digit: 7.5 gives "7.50" and 0 gives "0.00".
                    myType.Purchase_Rate(I) = Format(Val(HelpDT.Rows(I)("Purchase_Rate")), "#0.00")
                    myType.Sales_Rate(I) = Format(Val(Trim(HelpDT.Rows(I)("Sales_Rate"))), "#0.00")
                    myType.Openning_Balance(I) = Val(HelpDT.Rows(I)("Openning_Balance"))
                    myType.Purchase_Qty(I) = Val(HelpDT.Rows(I)("Purchase_Qty"))
                    myType.Sales_Qty(I) = Val(HelpDT.Rows(I)("Sales_Qty"))
                    myType.Active(I) = Trim(HelpDT.Rows(I)("Active"))
                    myType.ItemCode(I) = Trim(HelpDT.Rows(I)("ItemCode"))
                    myType.CheckBoxSerialNo(I) = Trim(HelpDT.Rows(I)("CheckBoxSerialNo"))
                    myType.Sec_Purchase_Rate(I) = Trim(HelpDT.Rows(I)("Sec_Purchase_Rate"))
                    ' Read by position rather than name; position 22 of the select list is
                    ' V.Snd_UOM aliased Snd_UOM_Id, so reordering that list changes what lands
                    ' here.
                    myType.Snd_UOM(I) = Val(HelpDT.Rows(I)(22))
                    myType.SUOM_Description(I) = Trim(HelpDT.Rows(I)("SUOM_Description"))
                    myType.ConQty(I) = Val(HelpDT.Rows(I)("ConQty"))

                    ' Quotation number goes through Val, so "Q12" would store 0 while "12" stores
                    ' 12.
                    myType.Quotationno(I) = Val(HelpDT.Rows(I)("Quotation_No"))
                    myType.Quoatatiodate(I) = Trim(HelpDT.Rows(I)("Quotation_Date"))
                    myType.Quotation_Qty(I) = Val(HelpDT.Rows(I)("Quantity"))
                    myType.Quotation_Rate(I) = Val(HelpDT.Rows(I)("Rate"))
                    myType.UOMtype(I) = Trim(HelpDT.Rows(I)("UOMtype"))


                    ' VatDesc is the customer name joined on the detail's TaxId and ExciseLedger
                    ' the one joined on ExciseId; both pass through isnull in the query, so they
                    ' come back as text even when no customer matches.
                    myType.VatLedger(I) = Trim(HelpDT.Rows(I)("VatDesc"))
                    myType.DutyLedger(I) = Trim(HelpDT.Rows(I)("ExciseLedger"))
                    myType.DutyPer(I) = Val(HelpDT.Rows(I)("ExcisePer"))
                    myType.DisAmt(I) = Val(HelpDT.Rows(I)("DisAmt"))
                    myType.DisPer(I) = Val(HelpDT.Rows(I)("DisPer"))
                    myType.ExciseId(I) = Val(HelpDT.Rows(I)("ExciseId"))
                    myType.RefNo(I) = Trim(HelpDT.Rows(I)("RefNo"))

                    myType.Act_UOMId(I) = Val(HelpDT.Rows(I)("Act_UOMId"))
                    ' Act_UOmDesc comes from a left join without isnull, hence ToString so an
                    ' unmatched unit gives an empty string.
                    myType.Act_UOMDes(I) = Trim(HelpDT.Rows(I)("Act_UOmDesc").ToString)

                Next I
                ' Set only after every row is copied, so an exception partway leaves Ret unset
                ' while some array slots are already filled.
                myType.Ret = True
            End If
        Catch ex As Exception
            ' The exception is shown and swallowed; the function still returns myType.
            MsgBox(ex.ToString)
        End Try

        Return myType
    End Function
#Region "Terms And Condtion HelP"

    ''' <summary>
    ''' Single-select lookup of terms-and-conditions headers, returning the first chosen row's id,
    ''' company and invoice type.
    ''' </summary>
    Public Function ELMEVEX_TermsAndConditionHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrDefHelpName As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_TermsAndConditionType
        ' Five columns this time; the same shared arrays are resized and overwritten, discarding
        ' the previous call's layout.
        ReDim ELMEVEX.StrColName(4) : ReDim ELMEVEX.StrColCap(4) : ReDim ELMEVEX.StrColWidth(4)

        StrColName(0) = "TermsAndCondition_Id" : StrColName(1) = "Company_Id" : StrColName(2) = "Company_Code" : StrColName(3) = "Company_Name" : StrColName(4) = "Inv_Type"
        StrColCap(0) = "TermsAndCondition Id" : StrColCap(1) = "Company Id" : StrColCap(2) = "Company Code" : StrColCap(3) = "Company Name" : StrColCap(4) = "Inv_Type"
        ' Company id and code are zero-width; the id, company name and invoice type get nonzero
        ' widths.
        StrColWidth(0) = 25 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 180 : StrColWidth(4) = 100

        ' The company join sits in the WHERE clause, so a header whose COMPANY_ID has no match in
        ' the company table is left out. StrCond is appended right after the join condition and
        ' must begin with " and".
        HelpQry = "SELECT TCH.TERMSANDCONDITION_ID, TCH.COMPANY_ID, CM.COMPANY_CODE,CM.COMPANY_NAME,TCH.Inv_Type FROM ELMEVEX_TERMSANDCONDITION_HEADER_MST AS TCH,ELMEVEX_COMPANY_MST AS CM WHERE TCH.COMPANY_ID=CM.COMPANY_ID"
        ' Descending id puts the highest-numbered header first.
        HelpQry = HelpQry & "" & StrCond & " Order by TCH.TERMSANDCONDITION_ID Desc"
        Dim myType As New ELMEVEX_TermsAndConditionType
        Dim frmHelp_Renamed As New frmHelp

        ' This form is frmHelp, not frmHelpmulti, and takes a fifth True argument; the dialog
        ' opens only when PopulateControls returns True.
        If frmHelp_Renamed.PopulateControls(3, "TERMS AND CONDITIONS HELP", 1, Trim(StrDefText), True) = True Then
            frmHelp_Renamed.ShowDialog()
        End If
        frmHelp_Renamed.Dispose()

        Try
            ' Only row 0 is read; any further rows in HelpDT are ignored.
            If Not HelpDT.Rows.Count = 0 Then
                ' Ret is set before the fields are read, unlike the first method, so a failure on
                ' a later field returns Ret True with some fields still empty.
                myType.Ret = True
                myType.TermsAndCondition_Id = Val(HelpDT.Rows(0)("TermsAndCondition_Id"))
                myType.Company_Id = Val(HelpDT.Rows(0)("Company_Id"))
                ' Company code goes through Val, so "012" gives 12 and "C01" gives 0; the
                ' lowercase "Company_code" still finds the column because DataTable column lookup
                ' falls back to a case-insensitive match.
                myType.Company_Code = Val(HelpDT.Rows(0)("Company_code"))
                myType.company_Name = Trim(HelpDT.Rows(0)("Company_Name"))
                myType.Inv_Type = Trim(HelpDT.Rows(0)("Inv_Type"))
            End If
        Catch ex As Exception
            ' As above, the error is only displayed and whatever was filled so far is returned.
            MsgBox(ex.ToString)
        End Try

        Return myType
    End Function
#End Region
End Class
End Namespace
