' Two lookup routines share one pattern. Each fills the shared column-name, caption and width
' arrays and the SQL text in HelpQry, then opens a modal help form and copies the rows left in the
' shared HelpDT table into a return structure. The order matters: the arrays and HelpQry are set
' before the form is created and PopulateControls is called, and HelpDT is read only after the
' form is disposed. The first routine joins purchase bill lines and returns one parallel array per
' column for every row in HelpDT. The second lists purchase bill headers and returns scalar fields
' from the first row only.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine.ReportDocument
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Purchase bill line lookup for material returns, using the multi-row help form. StrDefText is
    ''' trimmed and passed to the form. StrCond is appended to the WHERE clause. The result holds
    ''' one array per column, all indexed by the same row number, and its Ret flag is set only when
    ''' every row has been copied.
    ''' </summary>
    Public Function ELMEVEX_MatrialRetPORecGrdHelpMultiHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MatrialReturnGridMulti
        ' These are shared arrays with indices 0 to 43, so 44 entries each. Entry k in StrColName,
        ' StrColCap and StrColWidth describes the same column. Each name matches a column alias in
        ' HelpQry, except index 14, where the query returns Return_Qty.
        StrColName = New Object(43) {}
        StrColCap = New Object(43) {}
        StrColWidth = New Object(43) {}
        StrColName(0) = "Category_Id"
        StrColName(1) = "PurNo"
        StrColName(2) = "Category_Description"
        StrColName(3) = "Product_Details_Id"
        StrColName(4) = "Product_Details_Description"
        StrColName(5) = "PHSNCode"
        StrColName(6) = "Act_UOM"
        StrColName(7) = "ActualUOMDesc"
        StrColName(8) = "Act_RecQty"
        StrColName(9) = "Act_Rate"
        StrColName(10) = "UOM_Id"
        StrColName(11) = "UOM_Description"
        StrColName(12) = "Order_Quantity"
        StrColName(13) = "Received_Quantity"
        StrColName(14) = "Ret_Qty"
        StrColName(15) = "CheckBoxSerialNo"
        StrColName(16) = "Snd_UomId"
        StrColName(17) = "secUOM_Description"
        StrColName(18) = "ConQty"
        StrColName(19) = "RateinAED"
        StrColName(20) = "PriRate"
        StrColName(21) = "SecRate"
        StrColName(22) = "TaxId"
        StrColName(23) = "Tax_Description"
        StrColName(24) = "VAT_Percentage"
        StrColName(25) = "Discount_Percentage"
        StrColName(26) = "SecReturn_Qty"
        StrColName(27) = "PurPriRetQty"
        StrColName(28) = "PurSecRetQty"
        StrColName(29) = "ItemCode"
        StrColName(30) = "Product_Details_Code"
        StrColName(31) = "ExciseId"
        StrColName(32) = "ExcisePer"
        StrColName(33) = "DiscAmt"
        StrColName(34) = "ExciseLedger"
        StrColName(35) = "UpdateRetQty"
        StrColName(36) = "GSTPer"
        StrColName(37) = "SGSTId"
        StrColName(38) = "SGSTLedger"
        StrColName(39) = "SGSTPer"
        StrColName(40) = "IGSTId"
        StrColName(41) = "IGSTLedger"
        StrColName(42) = "IGSTPer"
        StrColName(43) = "Pri_ReturnedRate"
        ' Captions are the raw column names, so headings show the database identifiers unchanged.
        StrColCap(0) = "Category_Id"
        StrColCap(1) = "PurNo"
        StrColCap(2) = "Category_Description"
        StrColCap(3) = "Product_Details_Id"
        StrColCap(4) = "Product_Details_Description"
        StrColCap(5) = "PHSNCode"
        StrColCap(6) = "Act_UOM"
        StrColCap(7) = "ActualUOMDesc"
        StrColCap(8) = "Act_RecQty"
        StrColCap(9) = "Act_Rate"
        StrColCap(10) = "UOM_Id"
        StrColCap(11) = "UOM_Description"
        StrColCap(12) = "Order_Quantity"
        StrColCap(13) = "Received_Quantity"
        StrColCap(14) = "Ret_Qty"
        StrColCap(15) = "CheckBoxSerialNo"
        StrColCap(16) = "Snd_UomId"
        StrColCap(17) = "secUOM_Description"
        StrColCap(18) = "ConQty"
        StrColCap(19) = "RateinAED"
        StrColCap(20) = "PriRate"
        StrColCap(21) = "SecRate"
        StrColCap(22) = "TaxId"
        StrColCap(23) = "Tax_Description"
        StrColCap(24) = "VAT_Percentage"
        StrColCap(25) = "Discount_Percentage"
        StrColCap(26) = "SecReturn_Qty"
        StrColCap(27) = "PurPriRetQty"
        StrColCap(28) = "PurSecRetQty"
        StrColCap(29) = "ItemCode"
        StrColCap(30) = "Product_Details_Code"
        StrColCap(31) = "ExciseId"
        StrColCap(32) = "ExcisePer"
        StrColCap(33) = "DiscAmt"
        StrColCap(34) = "ExciseLedger"
        StrColCap(35) = "UpdateRetQty"
        StrColCap(36) = "GSTPer"
        StrColCap(37) = "SGSTId"
        StrColCap(38) = "SGSTLedger"
        StrColCap(39) = "SGSTPer"
        StrColCap(40) = "IGSTId"
        StrColCap(41) = "IGSTLedger"
        StrColCap(42) = "IGSTPer"
        StrColCap(43) = "Pri_ReturnedRate"
        ' Only Category_Id (20), Category_Description (100), Product_Details_Description (150),
        ' ActualUOMDesc (100) and Act_RecQty (100) get a non-zero width. Every other column gets
        ' 0.
        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 100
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
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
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
        StrColWidth(43) = 0
        ' The bill header, supplier, branch, primary UOM, product and category are inner-joined
        ' through the WHERE clause. The excise, tax, SGST and IGST ledgers and the secondary and
        ' actual UOMs are left-joined, so lines without them still appear. Received_Quantity is
        ' the constant 0. isnull supplies 0 or '' for the tax, discount, ledger-name and
        ' returned-rate columns. The text ends inside the WHERE clause with no trailing AND.
        HelpQry = "Select PDM.Category_Id,PurNo,Category_Description,PRD.Product_Details_Id,Product_Details_Description,PDM.PHSNCode,Act_UOM,UMMM.UOM_Description as ActualUOMDesc,Act_Qty as Act_RecQty,Act_Rate,PRD.UOM_Id,UM.UOM_Description,PRD.Order_Quantity,0 as Received_Quantity,Return_Qty,PDM.CheckBoxSerialNo,PRD.Snd_UomId,UMM.UOM_Description as secUOM_Description,PRD.ConQty,PRD.RateinAED,PRD.Purchase_Rate as PriRate,Snd_Rate as SecRate,isnull(PRD.TaxId,0) as TaxId,isnull(TX.Customer_Name,'') as Tax_Description,isnull(PRD.VAT_Percentage,0) as VAT_Percentage,isnull(PRD.Discount_Percentage,0) as Discount_Percentage,PRD.SecReturn_Qty,PRD.Return_Qty as PurPriRetQty,PRD.SecReturn_Qty as PurSecRetQty,PDM.ItemCode,pdm.Product_Details_Code,prd.ExciseId,prd.ExcisePer,prd.DiscAmt,isnull(cx.Customer_Name,'') as ExciseLedger ,prd.UpdateRetQty,PRD.GSTPer,PRD.SGSTId,isnull(SGS.Customer_Name,'') as SGSTLedger,PRD.SGSTPer,PRD.IGSTId,isnull(IGS.Customer_Name,'') as IGSTLedger,PRD.IGSTPer,isnull(Pri_ReturnedRate,0) as  Pri_ReturnedRate from elmevex_PurchaseBill_hdr as PRH,ELMEVEX_Customer_MST as SM,ELMEVEX_PRODUCT_CATEGORY_MST as PCM,ELMEVEX_PRODUCT_DETAILS_MST as PDM,ELMEVEX_UOM_MST as UM,ELMEVEX_COMPANY_BRANCH as BRL,elmevex_PurchaseBill_dtl as PRD left outer join ELMEVEX_Customer_MST as cx on prd.ExciseId=cx.Customer_Id  left outer join ELMEVEX_UOM_MST as UMM on PRD.Snd_UomId = UMM.UOM_Id left outer join ELMEVEX_Customer_MST as TX on PRD.TaxId = TX.Customer_Id Left outer join Elmevex_Customer_Mst as SGS on(PRD.SGSTId=SGS.Customer_Id) Left outer join Elmevex_Customer_Mst as IGS on(PRD.IGSTId=IGS.Customer_Id) left outer join ELMEVEX_UOM_MST as UMMM on Act_UOM = UMMM.UOM_Id Where PRH.Supplier_ID=SM.Customer_Id and PRH.Branch_Id=BRL.Branch_Id and PRH.PurId = PRD.PurId and PRD.UOM_Id =UM.UOM_Id and  PRD.Product_Details_Id =PDM.Product_Details_Id  and PCM.Category_Id =PDM.Category_Id "
        ' StrCond is concatenated with no separator, so it must be empty or begin with a space and
        ' AND. For example, " and PRH.PurId=12" produces "...PCM.Category_Id =PDM.Category_Id  and
        ' PRH.PurId=12 Order by PurNo Asc".
        HelpQry = HelpQry & StrCond
        ' ORDER BY is added after StrCond, so a condition must not contain its own ORDER BY.
        HelpQry = HelpQry & " Order by PurNo Asc"
        Dim ctrl As New frmHelpmulti
        ' The dialog opens only when PopulateControls returns True. The method reads HelpDT either
        ' way.
        If ctrl.PopulateControls(4, " Purchase Bill Help", 1, Trim(StrDefText)) = True Then
            ctrl.ShowDialog()
        End If
        ' The form is disposed before any results are read. This method never assigns HelpDT, so
        ' the rows copied below are whatever HelpDT holds at this point.
        ctrl.Dispose()
        Dim i As Integer
        ' Any exception raised here is caught and shown in a message box, including a HelpDT that
        ' is Nothing or a column name HelpDT lacks. The function then returns whatever was
        ' assigned before the failure.
        Try
            ' With zero rows, no array is allocated and Ret is never assigned, so callers must
            ' test Ret before touching any array.
            If HelpDT.Rows.Count <> 0 Then
                ' i becomes the last row index, and ReDim without Preserve takes an upper bound.
                ' With 3 rows, i = 2 and each array gets indices 0 to 2, exactly one slot per row.
                i = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Category_Id(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PurNo(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Category_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Product_Details_Id(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Product_Details_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.P_hsnCode(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UOM_Id(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UOM_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Order_Quantity(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Received_Quantity(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Ret_Qty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.CheckBoxSerialNo(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Snd_UomId(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UOM_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ConQty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.secUOM_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Order_Quantity(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Received_Quantity(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Ret_Qty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.CheckBoxSerialNo(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Snd_UomId(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UOM_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ConQty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.secUOM_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.RateinAED(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PriRate(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SecRate(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.TaxId(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Tax_Description(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.VAT_Percentage(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Discount_Percentage(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SecReturn_Qty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PurPriRetQty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PurSecRetQty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Act_UOM(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Act_Rate(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Act_RecQty(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ActualUOMDesc(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ItemCode(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Product_Details_Code(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ExciseId(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ExciseLedger(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ExcisePer(i)

                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.DiscAmt(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UpdateRetQty(i)

                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.GSTPer(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SGSTId(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SGSTLedger(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SGSTPer(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.IGSTId(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.IGSTLedger(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.IGSTPer(i)
                ReDim ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Pri_ReturnedRate(i)
                ' DataRow lookups by name ignore case when there is no exact match. Val turns
                ' numeric columns into numbers. Trim converts the text columns to String.
                For i = 0 To HelpDT.Rows.Count - 1
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Category_Id(i) = Val(HelpDT.Rows(i)("Category_Id"))
                    ' Trim on a NULL value raises an InvalidCastException when DBNull is converted
                    ' to String. That is why the query wraps the ledger and tax-description
                    ' columns in isnull; the other Trim-read columns rely on the database having
                    ' values.
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Category_Description(i) = Trim(HelpDT.Rows(i)("Category_Description"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Product_Details_Id(i) = Val(HelpDT.Rows(i)("Product_Details_Id"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Product_Details_Description(i) = Trim(HelpDT.Rows(i)("Product_Details_Description"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.P_hsnCode(i) = Trim(HelpDT.Rows(i)("PHSNCode"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UOM_Id(i) = Val(HelpDT.Rows(i)("UOM_Id"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UOM_Description(i) = Trim(HelpDT.Rows(i)("UOM_Description"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Act_UOM(i) = Val(HelpDT.Rows(i)("Act_UOM"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Act_Rate(i) = Val(HelpDT.Rows(i)("Act_Rate"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Act_RecQty(i) = Val(HelpDT.Rows(i)("Act_RecQty"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ActualUOMDesc(i) = Trim(HelpDT.Rows(i)("ActualUOMDesc"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Order_Quantity(i) = Val(HelpDT.Rows(i)("Order_Quantity"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Received_Quantity(i) = Val(HelpDT.Rows(i)("Received_Quantity"))
                    ' Ret_Qty is read by position rather than by name, so it depends on HelpDT's
                    ' column order. If HelpDT keeps the query's order, position 8 is Act_RecQty,
                    ' and reordering the SELECT list changes what lands here.
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Ret_Qty(i) = Val(HelpDT.Rows(i).Item(8))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.CheckBoxSerialNo(i) = Trim(HelpDT.Rows(i)("CheckBoxSerialNo"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Snd_UomId(i) = Val(HelpDT.Rows(i)("Snd_UomId"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ConQty(i) = Val(HelpDT.Rows(i)("ConQty"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.secUOM_Description(i) = Trim(HelpDT.Rows(i)("secUOM_Description"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.RateinAED(i) = Val(HelpDT.Rows(i)("RateinAED"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PriRate(i) = Val(HelpDT.Rows(i)("PriRate"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SecRate(i) = Val(HelpDT.Rows(i)("SecRate"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.TaxId(i) = Val(HelpDT.Rows(i)("TaxId"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Tax_Description(i) = Trim(HelpDT.Rows(i)("Tax_Description"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.VAT_Percentage(i) = Val(HelpDT.Rows(i)("VAT_Percentage"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Discount_Percentage(i) = Val(HelpDT.Rows(i)("Discount_Percentage"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SecReturn_Qty(i) = Val(HelpDT.Rows(i)("SecReturn_Qty"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PurPriRetQty(i) = Val(HelpDT.Rows(i)("PurPriRetQty"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PurSecRetQty(i) = Val(HelpDT.Rows(i)("PurSecRetQty"))
                    ' PurNo goes through Val, so bill numbers are kept as numbers.
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.PurNo(i) = Val(HelpDT.Rows(i)("PurNo"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ItemCode(i) = Trim(HelpDT.Rows(i)("ItemCode"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Product_Details_Code(i) = Trim(HelpDT.Rows(i)("Product_Details_Code"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ExciseId(i) = Val(HelpDT.Rows(i)("ExciseId"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ExcisePer(i) = Val(HelpDT.Rows(i)("ExcisePer"))

                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.DiscAmt(i) = Val(HelpDT.Rows(i)("DiscAmt"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.ExciseLedger(i) = Trim(HelpDT.Rows(i)("ExciseLedger"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.UpdateRetQty(i) = Val(HelpDT.Rows(i)("UpdateRetQty"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.GSTPer(i) = Val(HelpDT.Rows(i)("GSTPer"))

                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SGSTId(i) = Val(HelpDT.Rows(i)("SGSTId"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SGSTLedger(i) = Trim(HelpDT.Rows(i)("SGSTLedger"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.SGSTPer(i) = Val(HelpDT.Rows(i)("SGSTPer"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.IGSTId(i) = Val(HelpDT.Rows(i)("IGSTId"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.IGSTLedger(i) = Trim(HelpDT.Rows(i)("IGSTLedger"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.IGSTPer(i) = Val(HelpDT.Rows(i)("IGSTPer"))
                    ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Pri_ReturnedRate(i) = Val(HelpDT.Rows(i)("Pri_ReturnedRate"))
                Next
                ' Ret is set only after the loop finishes. If a conversion fails midway, the
                ' arrays are partly filled and Ret stays unset.
                ELMEVEX_MatrialRetPORecGrdHelpMultiHelp.Ret = True
            End If
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user. Nothing is
            ' rethrown.
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Single-selection lookup that lists purchase bill headers under PO receipt field names, using
    ''' frmHelp. Only the first row of HelpDT is copied into the scalar fields of the result.
    ''' </summary>
    Public Function ELMEVEX_POReceiptHelp_New(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_POReceiptType
        ' Shared arrays with indices 0 to 13. Customer_Code and Customer_Name are captioned as
        ' supplier fields, matching the join on Supplier_ID.
        StrColName = New Object(13) {}
        StrColCap = New Object(13) {}
        StrColWidth = New Object(13) {}
        StrColName(0) = "PO_Receipt_Id"
        StrColName(1) = "PO_Receipt_No"
        StrColName(2) = "PO_Receipt_Date"
        StrColName(3) = "DC_No"
        StrColName(4) = "DC_Date"
        StrColName(5) = "Supplier_Id"
        StrColName(6) = "Customer_Code"
        StrColName(7) = "Customer_Name"
        StrColName(8) = "Remarks"
        StrColName(9) = "Total_Amount"
        StrColName(10) = "Net_Amount"
        StrColName(11) = "Update_Bill_Amount"
        StrColName(12) = "Update_Debit_Note_Amount"
        StrColName(13) = "PurBill_Raised"
        StrColCap(0) = "PO Receipt Id"
        StrColCap(1) = "PO Receipt No"
        StrColCap(2) = "PO Receipt Date"
        StrColCap(3) = "DC No"
        StrColCap(4) = "DC Date"
        StrColCap(5) = "Supplier Id"
        StrColCap(6) = "Supplier Code"
        StrColCap(7) = "Supplier Name"
        StrColCap(8) = "Remarks"
        StrColCap(9) = "Total Amount"
        StrColCap(10) = "Net Amount"
        StrColCap(11) = "Purchase Bill Amount"
        StrColCap(12) = "Debit Note Amount"
        StrColCap(13) = "PurBill_Raised"
        ' The id columns, Remarks, Total_Amount and PurBill_Raised get width 0. Every other column
        ' gets 80 or 100.
        StrColWidth(0) = 0
        StrColWidth(1) = 80
        StrColWidth(2) = 80
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 100
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 100
        StrColWidth(13) = 0

        ' PO_Receipt_Id and PO_Receipt_No come from the bill's PurId and PurNo. Style 103 formats
        ' PurDate as dd/mm/yyyy text. DC_No, DC_Date, Total_Amount, Update_Debit_Note_Amount and
        ' PurBill_Raised are constants, so their fields always receive '' or 0.
        HelpQry = " Select PurId as PO_Receipt_Id,PurNo as PO_Receipt_No,convert(varchar(10),PurDate,103) as PO_Receipt_Date,'' as DC_No,'' as DC_Date ,PRH.Supplier_Id,Customer_Code, Customer_Name, Remarks,0 as Total_Amount,NetAmt as Net_Amount,Update_Paid_Amt as Update_Bill_Amount,0 as Update_Debit_Note_Amount,0 as PurBill_Raised from Elmevex_PurchaseBill_Hdr as PRH,ELMEVEX_Customer_MST as SM  Where PRH.Supplier_ID=SM.Customer_Id "
        ' As in the line lookup, StrCond must start with " and ..." to extend the WHERE clause. No
        ' ORDER BY is added here, so the row order is whatever the database returns.
        HelpQry = HelpQry & StrCond

        Dim ctrl As New frmHelp
        ' This call passes a fifth argument, True, which the multi-select lookup does not pass.
        If ctrl.PopulateControls(1, " PO Receipt Help", 1, Trim(StrDefText), True) = True Then
            ctrl.ShowDialog()
        End If
        ctrl.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before any field is read. If a later read throws, the Catch block
                ' sets it back to False.
                ELMEVEX_POReceiptHelp_New.Ret = True
                ' Only row 0 is used; any further rows in HelpDT are ignored.
                ELMEVEX_POReceiptHelp_New.PO_Receipt_Id = Val(HelpDT.Rows(0)("PO_Receipt_Id"))
                ELMEVEX_POReceiptHelp_New.PO_Receipt_No = Val(HelpDT.Rows(0)("PO_Receipt_No"))
                ELMEVEX_POReceiptHelp_New.PO_Receipt_Date = Trim(HelpDT.Rows(0)("PO_Receipt_Date"))
                ' Calling ToString on DBNull yields an empty string, so DC_No, DC_Date and Remarks
                ' tolerate NULL where plain Trim would throw.
                ELMEVEX_POReceiptHelp_New.DC_No = Trim(HelpDT.Rows(0)("DC_NO").ToString)
                ELMEVEX_POReceiptHelp_New.DC_Date = Trim(HelpDT.Rows(0)("DC_Date").ToString)
                ' Uppercase spellings such as "SUPPLIER_ID" still match the query aliases, because
                ' the DataRow name lookup ignores case.
                ELMEVEX_POReceiptHelp_New.Supplier_Id = Val(HelpDT.Rows(0)("SUPPLIER_ID"))
                ELMEVEX_POReceiptHelp_New.Supplier_Name = Trim(HelpDT.Rows(0)("Customer_NAME"))
                ' The supplier code is converted with Val, which keeps only a leading number. For
                ' example, "12A" becomes 12 and "S12" becomes 0.
                ELMEVEX_POReceiptHelp_New.Supplier_Code = Val(HelpDT.Rows(0)("Customer_CODE"))
                ELMEVEX_POReceiptHelp_New.Remarks = Trim(HelpDT.Rows(0)("REMARKS").ToString)
                ELMEVEX_POReceiptHelp_New.Total_Amount = Val(HelpDT.Rows(0)("TOTAL_AMOUNT"))
                ELMEVEX_POReceiptHelp_New.Net_Amount = Val(HelpDT.Rows(0)("Net_Amount"))
                ELMEVEX_POReceiptHelp_New.Update_Bill_Amount = Val(HelpDT.Rows(0)("Update_Bill_Amount"))
                ELMEVEX_POReceiptHelp_New.Update_Debit_Note_Amount = Val(HelpDT.Rows(0)("Update_Debit_Note_Amount"))
                ' The query returns the constant 0 here, so Trim always yields the string "0".
                ELMEVEX_POReceiptHelp_New.PurBill_Raised = Trim(HelpDT.Rows(0)("PurBill_Raised"))
            End If
        Catch ex As Exception
            ELMEVEX_POReceiptHelp_New.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

End Class
End Namespace
