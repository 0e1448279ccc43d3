' Loads a saved goods receipt for editing. A stored procedure call through the web service returns
' a header table, a line table and sometimes a serial number table, and these are kept in the
' shared ModMain.DS. Each line fills one row of GridDetails, with ids and flags kept in cell tags
' beside the visible text, and the GST ledgers of each row are looked up again from
' Taxledgetdetails.Xml in the application folder. The quantities of each line set the received and
' balance columns. The billed and returned totals decide which toolbar buttons show, whether
' Amened is "Y", and what Enable_Disable_Controls is passed. TextboxGRNo.Tag must hold the receipt
' id, and CmbType must be set before the call, because the receipt type decides which cells stay
' editable.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Namespace ELMEVEX
Partial Public Class FormPurchaseReceipt
	Inherits System.Windows.Forms.Form
#Region "Retrive Data"
    ''' <summary>
    ''' Reloads the receipt whose id is in TextboxGRNo.Tag into the header totals and the item grid,
    ''' then decides between edit and amend mode. Any exception is shown in a message, and a
    ''' failure part way leaves the grid only partly filled.
    ''' </summary>
    Private Sub Retrive_Edit()
        ' Of these, iRUpdatedQty and Return_Qty are the totals that decide the toolbar and lock
        ' state once the loop ends.
        Dim Amount_Total, Received_Qty, Received_Qty_Value, Balance_Qty_Value As Double
        Dim C, D, E As Double
        Dim Return_Qty As Double
        Dim iRUpdatedQty As Double
        Try

            Amount_Total = 0
            Received_Qty = 0
            Return_Qty = 0
            iRUpdatedQty = 0
            Received_Qty_Value = 0
            Balance_Qty_Value = 0
            Dim TotalQty As Double
            Dim Purchase_XmlDocument As New System.Xml.XmlDocument
            Dim WovenService As New WovenServ.WovenService
            Dim Sqlparameter(0) As WovenServ.SqlParameter
            Dim Purchaseparam As New WovenServ.SqlParameter
            Purchaseparam.ParameterName = "@PO_Receipt_Id"
            Purchaseparam.DbType = WovenServ.DbType.Int64
            ' Val turns an empty or non-numeric tag into 0, so the procedure is still called, with
            ' id 0, and no error is raised here.
            Purchaseparam.Value = Val(TextboxGRNo.Tag)
            Sqlparameter(0) = Purchaseparam
            ' The OuterXml text of the service result is handed to modCommon.GetDataSet, and the
            ' rebuilt data set replaces whatever an earlier load left in the shared ModMain.DS.
            Dim PurchaseJobId As String = WovenService.FillDatasetFromProcedure("USP_PURCHASE_RECEIPT_RETRIVE_EDIT", Sqlparameter).OuterXml
            ModMain.DS = modCommon.GetDataSet(PurchaseJobId, "")

            ' Table 0 is read as the header (totals, state) and table 1 as the lines. If either is
            ' missing or empty, the method returns without a message, and the grid, buttons and
            ' captions stay as they were before the call.
            If ModMain.DS Is Nothing Then Exit Sub
            If ModMain.DS.Tables.Count < 2 Then Exit Sub
            If ModMain.DS.Tables(0).Rows.Count = 0 Then Exit Sub
            If ModMain.DS.Tables(1).Rows.Count = 0 Then Exit Sub
            ' When a third table is present it is renamed and kept in serialdt. When it is absent,
            ' serialdt is not assigned, so it keeps its earlier value.
            If ModMain.DS.Tables.Count > 2 Then
                ModMain.DS.Tables(2).TableName = "TblSerialNoHdr"
                serialdt = ModMain.DS.Tables(2)
            End If
            ' The ledger file is read on every call and before the loop. If ReadXml throws, the
            ' Catch shows the message and no grid row is written.
            Dim XmlStartupPath As String = Application.StartupPath & "\Taxledgetdetails.Xml"
            Dim TaxledgerDs As New DataSet
            TaxledgerDs.ReadXml(XmlStartupPath)
            ' Gathers the PurId of each line as a comma-separated list, which is trimmed and
            ' stored in getId after the loop.
            Dim purchasedetailsids As String = ""
            With GridDetails
                ' Grid rows start at 1, so line i of table 1 goes to grid row i + 1, and MaxRows
                ' gives the grid one row per line.
                .MaxRows = ModMain.DS.Tables(1).Rows.Count
                For i As Integer = 0 To ModMain.DS.Tables(1).Rows.Count - 1
                    ' Each cell is addressed by setting Row and then Col before Text or CellTag is
                    ' set. CellTag holds the id or flag that goes with the visible text, for
                    ' example the product id beside its description.
                    .Row = i + 1
                    ' Every loaded line gets 1 in the select column.
                    .Col = COLSel
                    .Text = 1
                    .Row = i + 1
                    .Col = COLPur_No
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("PurNo"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("PurId"))
                    ' GridDetails.CellTag here reads the tag just set on the purchase number cell,
                    ' so this appends the PurId. PurIds 12 and 15 give "12,15,".
                    purchasedetailsids = purchasedetailsids & Val(GridDetails.CellTag) & ","
                    .Row = i + 1
                    .Col = COLPONO
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("PO_No"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("PO_Id"))
                    .Row = i + 1
                    .Col = COLCategory
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("Category_Description"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("Category_Id"))
                    .Row = i + 1
                    .Col = COLProduct
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("Product_Details_Description"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("Product_Details_Id"))
                    .Row = i + 1
                    .Col = COLBrand
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("Brand"))
                    .Row = i + 1
                    .Col = COLHSNCode
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("PHSNCode"))
                    ' The HSN cell's tag holds the line's Billed value rather than an id.
                    .CellTag = Trim(ModMain.DS.Tables(1).Rows(i).Item("Billed"))
                    .Row = i + 1
                    .Col = COLOtherDesc
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("OtherDesc"))
                    .Row = i + 1
                    .Col = COLItemCode
                    ' When ProductCodeRequired is "Y", the item code column shows the product
                    ' master code; otherwise it shows the line's own ItemCode. In both cases the
                    ' tag holds pur_dtl_id.
                    If ProductCodeRequired = "Y" Then
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("Product_Details_Code"))
                    Else
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("ItemCode"))
                    End If
                    .CellTag = Trim(ModMain.DS.Tables(1).Rows(i).Item("pur_dtl_id"))
                    .Row = i + 1
                    .Col = COLUnit
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("UOM_Description"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("UOM_Id"))

                    .Row = i + 1
                    .Col = COLS_Unit
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("SUOM_Description"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("Snd_UomId"))

                    .Row = i + 1
                    .Col = COLRate
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Purchase_Rate"))
                    ' The rate cell's tag holds PO_Detail_Id, and the quantity block further down
                    ' reads it back to tell lines from a PO line apart from lines without one.
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("PO_Detail_Id"))
                    .Row = i + 1
                    .Col = COLS_Rate
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Snd_Rate"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("ConQty"))

                    .Row = i + 1
                    .Col = ColActQuantity
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Act_Qty"))
                    ' TotalQty adds Act_Qty as parsed back from the cell text. Quantities of 2 and
                    ' 3.5 give 5.5, which is written to txtTotalQty at the end.
                    TotalQty = TotalQty + Val(.Text)
                    ' With threedigit_req_in_PI_rate set to "Y", the actual rate shows three
                    ' decimals, so 12.3456 becomes "12.346" instead of "12.35". Only the
                    ' two-decimal branch also makes the cell a number cell.
                    If threedigit_req_in_PI_rate = "Y" Then
                        .Row = i + 1
                        .Col = ColActRate
                        .Text = VB.Format(Val(ModMain.DS.Tables(1).Rows(i).Item("Act_Rate")), "#0.000")
                    Else
                        .Row = i + 1
                        .Col = ColActRate
                        .Text = VB.Format(Val(ModMain.DS.Tables(1).Rows(i).Item("Act_Rate")), "#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If
                    .Row = i + 1
                    .Col = ColActSalesRate
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Act_SalesRate"))
                    .Row = i + 1
                    .Col = ColActUOM
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("ActUOM_Description"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("Act_UOM"))
                    .Row = i + 1
                    .Col = COLS_Rate
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Snd_Rate"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("ConQty"))

                    .Row = i + 1
                    .Col = COLRateinAED
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("RateinAED"))

                    .Row = i + 1
                    .Col = COLSalesPriRate
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("PriSalesRate"))
                    .Row = i + 1
                    .Col = COLSalesSecRate
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("SecSalesRate"))

                    .Row = i + 1
                    .Col = COLCSTPer
                    ' SetText names the column and row itself, so the Row and Col settings before
                    ' it only move the current cell.
                    .SetText(COLCSTPer, i + 1, VB.Format(Val(ModMain.DS.Tables(1).Rows(i).Item("CST_Percentage")), Gen_Roundoff_Format))
                    .Row = i + 1
                    .Col = COLExcisePer
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("ExcisePer"))
                    .Row = i + 1
                    .Col = COLExciseLedger
                    .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("ExciseLedger"))
                    .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("ExciseId"))

                    .Row = i + 1
                    .Col = COLDiscAmt
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("DiscAmt"))
                    ' For receipts against a PO, the three ledger cells become static text and
                    ' show the loaded ledgers read-only. Other receipt types get the same values
                    ' but keep whatever cell type the cell already had.
                    If CmbType.SelectedItem = "Receipt Against PO" Then
                        .Row = i + 1
                        .Col = COLCGSTLedger
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("TaxDesc"))
                        .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("TaxId"))
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                        .Row = i + 1
                        .Col = COLSGSTLedger
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("SGSTLedger"))
                        .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("SGSTId"))
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                        .Row = i + 1
                        .Col = COLIGSTLedger
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("IGSTLedger"))
                        .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("IGSTId"))
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText

                    Else
                        .Row = i + 1
                        .Col = COLCGSTLedger
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("TaxDesc"))
                        .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("TaxId"))

                        .Row = i + 1
                        .Col = COLSGSTLedger
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("SGSTLedger"))
                        .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("SGSTId"))

                        .Row = i + 1
                        .Col = COLIGSTLedger
                        .Text = Trim(ModMain.DS.Tables(1).Rows(i).Item("IGSTLedger"))
                        .CellTag = Val(ModMain.DS.Tables(1).Rows(i).Item("IGSTId"))
                    End If
                    .Row = i + 1
                    .Col = COLGSTPer
                    ' The combined GST rate is shown read-only and right-aligned. The CGST, SGST
                    ' and IGST cells below are derived from it, and their ledger lookups can
                    ' replace the ledgers loaded above.
                    .SetText(COLGSTPer, i + 1, VB.Format(Val(ModMain.DS.Tables(1).Rows(i).Item("GSTPer")), Gen_Roundoff_Format))
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    Dim GSTPer1 As Double
                    ' GSTPer1 keeps the formatted rate with its fraction before it is split, so
                    ' 12.5 gives CGST and SGST halves of 6.25.
                    GSTPer1 = Format(Val(ModMain.DS.Tables(1).Rows(i).Item("GSTPer")), Gen_Roundoff_Format)
                    ' gst1, gst2 and gst3 hold the formatted rates as Single values and are turned
                    ' back into text when the filter strings are built.
                    Dim gst1, gst2, gst3 As Single
                    GridDetails.Col = COLCGSTPer
                    ' CGST and SGST each get half of the rate, while IGST gets the
                    ' full rate. For example, 18 gives 9, 9 and 18, and 5 gives 2.5, 2.5 and 5.
                    GridDetails.Text = VB.Format(Val(GSTPer1 / 2), Gen_Roundoff_Format)
                    gst1 = VB.Format(Val(GSTPer1 / 2), Gen_Roundoff_Format)
                    GridDetails.CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    ' A zero half rate skips the lookup, so a line with no GST keeps the CGST
                    ' ledger taken from the data set.
                    If Val(GridDetails.Text) <> 0 Then
                        Dim resutsglcustomer() As DataRow
                        ' The filter compares TaxPer with the text form of gst1, so a GST rate of
                        ' 18 searches for TaxPer '9' with TaxCat 'CGST'. The first matching row's
                        ' Customer_Name and Customer_Id replace the CGST ledger text and tag.
                        resutsglcustomer = TaxledgerDs.Tables(0).Select(" TaxPer ='" & gst1 & "' AND TaxCat = '" & "CGST" & "' ")
                        If resutsglcustomer.Length > 0 Then
                            GridDetails.Col = COLCGSTLedger
                            GridDetails.Text = Trim(resutsglcustomer(0).Item("Customer_Name"))
                            GridDetails.CellTag = Val(resutsglcustomer(0).Item("Customer_Id"))
                        Else
                            ' When nothing matches, a message is shown for this row and tax and
                            ' the loop goes on with the ledger from the data set. Several
                            ' unmatched lines give one message per line and tax.
                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                        End If
                    End If
                    ' SGST uses the same lookup with the other half of the rate.
                    GridDetails.Col = COLSGSTPer
                    GridDetails.Text = VB.Format(Val(GSTPer1 / 2), Gen_Roundoff_Format)
                    gst2 = VB.Format(Val(GSTPer1 / 2), Gen_Roundoff_Format)
                    GridDetails.CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    If Val(GridDetails.Text) <> 0 Then
                        Dim resutsglcustomer() As DataRow
                        resutsglcustomer = TaxledgerDs.Tables(0).Select(" TaxPer ='" & gst2 & "' AND TaxCat = '" & "SGST" & "' ")
                        If resutsglcustomer.Length > 0 Then
                            GridDetails.Col = COLSGSTLedger
                            GridDetails.Text = Trim(resutsglcustomer(0).Item("Customer_Name"))
                            GridDetails.CellTag = Val(resutsglcustomer(0).Item("Customer_Id"))
                        Else
                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                        End If
                    End If
                    ' IGST uses the full rate, so 18 searches for TaxPer '18' with TaxCat 'IGST'.
                    GridDetails.Col = COLIGSTPer
                    GridDetails.Text = VB.Format(Val(GSTPer1), Gen_Roundoff_Format)
                    gst3 = VB.Format(Val(GSTPer1), Gen_Roundoff_Format)
                    GridDetails.CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    If Val(GridDetails.Text) <> 0 Then
                        Dim resutsglcustomer() As DataRow
                        resutsglcustomer = TaxledgerDs.Tables(0).Select(" TaxPer ='" & gst3 & "' AND TaxCat = '" & "IGST" & "' ")
                        If resutsglcustomer.Length > 0 Then
                            GridDetails.Col = COLIGSTLedger
                            GridDetails.Text = Trim(resutsglcustomer(0).Item("Customer_Name"))
                            GridDetails.CellTag = Val(resutsglcustomer(0).Item("Customer_Id"))
                        Else
                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                        End If
                    End If

                    .Row = i + 1
                    .Col = COLDiscountPer
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Discount_Percentage"))
                    .Row = i + 1
                    .Col = COLOrderQunatity
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Order_Quantity"))
                    ' C starts as the ordered quantity and becomes the balance in the branch
                    ' below.
                    C = Val(ModMain.DS.Tables(1).Rows(i).Item("Order_Quantity"))
                    .Row = i + 1
                    .Col = COLRate
                    ' Row is still i + 1, so this reads the PO_Detail_Id tag set on the rate cell
                    ' earlier. A non-zero tag means the line comes from a PO line.
                    If Val(.CellTag) <> 0 Then

                        .Col = COLAlreadyReceivedQunatity
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        ' The already received cell is Update_Receipt_Quantity minus this
                        ' receipt's Received_Quantity. With 70 and 30, it shows 40.00.
                        E = (Val(ModMain.DS.Tables(1).Rows(i).Item("Update_Receipt_Quantity")) - Val(ModMain.DS.Tables(1).Rows(i).Item("Received_Quantity")))
                        .Text = E.ToString("0.00")
                        D = Val(.Text)

                        .Col = COLBalanceQunatity
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        ' The balance takes the whole Update_Receipt_Quantity away from the order.
                        ' An order of 100 with Update_Receipt_Quantity 70 gives a balance of 30.
                        C = ((Val(C)) - Val(ModMain.DS.Tables(1).Rows(i).Item("Update_Receipt_Quantity")))
                        .Text = C.ToString(Gen_Roundoff_Format)

                    Else
                        ' A line without a PO line shows 0 already received, and its balance is
                        ' the order less this receipt's quantity, so 50 ordered and 20 received
                        ' gives 30.
                        .Col = COLAlreadyReceivedQunatity
                        .Text = Val(0)
                        D = Val(0)

                        .Col = COLBalanceQunatity
                        C = ((Val(C)) - Val(ModMain.DS.Tables(1).Rows(i).Item("Received_Quantity")))
                        .Text = C.ToString(Gen_Roundoff_Format)

                    End If

                    .Row = i + 1
                    .Col = COLReceivedQunatity
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Received_Quantity"))
                    Received_Qty_Value = Val(ModMain.DS.Tables(1).Rows(i).Item("Received_Quantity"))

                    .Row = i + 1
                    .Col = COLS_ReceivedQunatity
                    .Text = Val(ModMain.DS.Tables(1).Rows(i).Item("Snd_RQty"))

                    .Row = i + 1
                    .Col = COLAmount
                    ' The cell shows the amount rounded with Gen_Roundoff_Format, while
                    ' Amount_Total adds the unrounded values.
                    .SetText(COLAmount, i + 1, VB.Format(Val(ModMain.DS.Tables(1).Rows(i).Item("Amount")), Gen_Roundoff_Format))
                    Amount_Total = Amount_Total + Val(ModMain.DS.Tables(1).Rows(i).Item("Amount"))

                    .Row = i + 1
                    .Col = COLSerial
                    ' The serial cell's tag holds the CheckBoxSerialNo flag. With "N" the cell
                    ' becomes static text and can't be edited; any other value leaves the cell
                    ' type as it was.
                    .CellTag = ModMain.DS.Tables(1).Rows(i).Item("CheckBoxSerialNo")
                    If .CellTag = "N" Then
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    End If
                    ' IRUpdatedQty is added over all lines, and any positive total switches the
                    ' form to amend mode after the loop.
                    iRUpdatedQty = iRUpdatedQty + Val(ModMain.DS.Tables(1).Rows(i).Item("IRUpdatedQty"))
                    ' A line with a returned quantity hides button 1, shows button 2, passes True
                    ' to Enable_Disable_Controls and shows the return caption. Return_Qty keeps
                    ' the last positive value, and after the loop only whether it is zero matters.
                    If Val(ModMain.DS.Tables(1).Rows(i).Item("Return_Qty")) > 0 Then
                        Return_Qty = Val(ModMain.DS.Tables(1).Rows(i).Item("Return_Qty"))
                        tbrGeneral.Buttons.Item(1).Visible = False
                        tbrGeneral.Buttons.Item(2).Visible = True
                        Enable_Disable_Controls(True)
                        LabelPaymentCaption.Text = "Can't Edit or Delete.Some Items Has Return To Supplier"
                        LabelPaymentCaption.Visible = True
                    End If
                    ' Editability follows the receipt type. Against a PO, AllowPurPrice decides
                    ' whether the secondary rate takes input, and AllowSalesPrice does the same
                    ' for the three sales rate cells. A general receipt always lets the secondary
                    ' rate be edited. Any other type leaves these cells as they are.
                    If CmbType.SelectedItem = "Receipt Against PO" Then
                        If AllowPurPrice = "Y" Then
                            .Row = i + 1
                            .Col = COLS_Rate
                            ' The last CellType set is the one that holds, so the cell ends as a
                            ' right-aligned number cell.
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        Else
                            .Row = i + 1
                            .Col = COLS_Rate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                        If AllowSalesPrice = "Y" Then
                            .Row = i + 1
                            .Col = ColActSalesRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesPriRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesSecRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        Else
                            .Row = i + 1
                            .Col = ColActSalesRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesPriRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesSecRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                    ElseIf CmbType.SelectedItem = "General Receipt" Then
                        .Row = i + 1
                        .Col = COLS_Rate
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        ' The sales rate cells follow AllowSalesPrice the same way as for receipts
                        ' against a PO.
                        If AllowSalesPrice = "Y" Then
                            .Row = i + 1
                            .Col = ColActSalesRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesPriRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesSecRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeEdit
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        Else
                            .Row = i + 1
                            .Col = ColActSalesRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesPriRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                            .Row = i + 1
                            .Col = COLSalesSecRate
                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If
                    End If
                    ' The header fields come from the single row of table 0 and are written with
                    ' the same values on every pass of the loop, so the result is the same as
                    ' setting them once. txtCGSTAmt takes the VAT_Amount column.
                    Me.TextBoxTotalAmount.Text = VB.Format(Val(ModMain.DS.Tables(0).Rows(0).Item("Total_Amount")), Gen_Roundoff_Format)
                    Me.TextBoxDiscount.Text = VB.Format(Val(ModMain.DS.Tables(0).Rows(0).Item("Discount_Amount")), Gen_Roundoff_Format)
                    Me.txtCGSTAmt.Text = VB.Format(Val(ModMain.DS.Tables(0).Rows(0).Item("VAT_Amount")), Gen_Roundoff_Format)
                    Me.TextBoxCstAmount.Text = VB.Format(Val(ModMain.DS.Tables(0).Rows(0).Item("CST_Amount")), Gen_Roundoff_Format)
                    Me.TextBoxNetAmount.Text = VB.Format(Val(ModMain.DS.Tables(0).Rows(0).Item("Net_Amount")), Gen_Roundoff_Format)
                    Me.txtSGSTAmt.Text = VB.Format(Val(ModMain.DS.Tables(0).Rows(0).Item("SGSTAmt")), Gen_Roundoff_Format)
                    Me.txtIGSTAmt.Text = VB.Format(Val(ModMain.DS.Tables(0).Rows(0).Item("IGSTAmt")), Gen_Roundoff_Format)
                    Me.txtStateCode.Text = Trim(ModMain.DS.Tables(0).Rows(0).Item("StateCode"))
                    ' The state combo selects the item whose value equals StateId.
                    Me.CmbState.SelectedValue = Val(ModMain.DS.Tables(0).Rows(0).Item("StateId"))

                Next
            End With
            ' Each line adds at least one digit and a comma, so any loaded receipt passes this
            ' test. Cutting the last character turns "12,15," into "12,15" for getId.
            If purchasedetailsids.Length > 1 Then
                purchasedetailsids = VB.Left(purchasedetailsids, purchasedetailsids.Length - 1)
                getId = purchasedetailsids.ToString()
            End If


            ' Once a purchase bill has taken quantity from the receipt, the save button becomes
            ' "Amend", delete is hidden, and Amened is set to "Y". Otherwise, unless a line has a
            ' returned quantity, both buttons show, the controls are enabled and the caption is hidden.
            If iRUpdatedQty > 0 Then
                ' This check runs after the loop. For a receipt with both billed and returned
                ' lines it overrides the return state: button 1 shows again as Amend, button 2 is
                ' hidden, and the bill caption replaces the return caption.
                tbrGeneral.Buttons.Item(1).Visible = True
                tbrGeneral.Buttons.Item(1).Text = "Amend"
                tbrGeneral.Buttons.Item(2).Visible = False
                Enable_Disable_Controls(True)
                Amened = "Y"
                LabelPaymentCaption.Text = "Purchase Bill Raised Can't Edit or Delete"
                LabelPaymentCaption.Visible = True
            Else
                ' Amened is "N" even when a returned line has locked the form. In that case
                ' Return_Qty is not zero, so the state set inside the loop stays.
                Amened = "N"
                If Return_Qty = 0 Then
                    tbrGeneral.Buttons.Item(1).Visible = True
                    tbrGeneral.Buttons.Item(2).Visible = True
                    Enable_Disable_Controls(False)
                    LabelPaymentCaption.Visible = False
                End If
            End If


            ' The total quantity is written only after the whole grid has loaded, so an exception
            ' earlier leaves txtTotalQty unchanged.
            txtTotalQty.Text = VB.Format(TotalQty, Gen_Roundoff_Format)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


#End Region
End Class
End Namespace
