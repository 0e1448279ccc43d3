' Loads a saved sales bill back into the form so it can be edited or repeated as a new bill. The
' bill id goes to a stored procedure through the web service, and the XML that comes back is
' turned into DS. Table 0 fills the header controls, table 1 fills one grid row per detail line,
' and an optional table 2 is kept in serialdt. GST ledger names for each line are matched from the
' local Taxledgetdetails.Xml by percentage and tax category. In edit mode the bill is then locked
' if any line already has a sold-back quantity or a returned rate.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.Runtime.InteropServices
#End Region
Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form
#Region "Retrive In Repeat Edit"
    ''' <summary>
    ''' DS, serialdt, AltMsg and getId are not declared here, so they live outside this method and
    ''' are overwritten each time it runs. A result is only shown if both the header and detail
    ''' tables come back with rows.
    ''' </summary>
    Private Sub Retrive_Repeat_Edit()
        Dim a_Str_Result As String
        Dim a_Dbl_SalesExciseAmt, a_Dbl_SalesExciseId, a_Dbl_SalesDiscAmt, a_Dbl_SalesDebitAmt As Double
        Try
            a_Dbl_SalesExciseAmt = 0
            a_Dbl_SalesExciseId = 0
            a_Dbl_SalesDiscAmt = 0
            a_Dbl_SalesDebitAmt = 0

            Dim Doc As New XmlDocument
            Dim Web_Serv_Obj As New WovenServ.WovenService
            ' The procedure takes one parameter, so the array holds a single element.
            Dim param(0) As WovenServ.SqlParameter
            param(0) = New WovenServ.SqlParameter

            param(0).ParameterName = "@Sales_Bill_Id"
            param(0).DbType = WovenServ.DbType.Int64
            ' In "New" mode the id comes from the repeat box tag, so an old bill is copied into a
            ' new one. Otherwise it comes from the tag of the bill being edited. Val reads the
            ' leading number of the tag text, so "125" gives 125.
            If Optype = "New" Then
                param(0).Value = Val((txtboxrepeat.Tag))
            Else
                param(0).Value = Val((TextboxBillNo.Tag))
            End If
            ' The web service returns an XML node. OuterXml turns it into the string that
            ' GetDataSet parses.
            a_Str_Result = Web_Serv_Obj.FillDatasetFromProcedure("USP_Sales_Bill_Retrive_Edit", param).OuterXml()
            DS = modCommon.GetDataSet(a_Str_Result, "")
            ' These checks need a header table and a detail table, each with at least one row. If
            ' they are missing, the method returns with nothing shown and no message.
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count < 2 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub
            If DS.Tables(1).Rows.Count = 0 Then Exit Sub
            ' The serial-number table is optional. When only two tables come back, serialdt keeps
            ' whatever it held before.
            If DS.Tables.Count >= 3 Then
                DS.Tables(2).TableName = "TblSerialNoHdr"
                serialdt = DS.Tables(2)
            End If

            TextBoxCustomerName.Text = Trim(DS.Tables(0).Rows(0).Item("Customer_Name"))
            ' The customer id is stored twice: as a number in the name box tag and as trimmed text
            ' in the code box tag.
            TextBoxCustomerName.Tag = Val(DS.Tables(0).Rows(0).Item("Customer_ID"))
            TextBoxCustomerCode.Tag = Trim(DS.Tables(0).Rows(0).Item("Customer_ID"))
            TextBoxCustomerCode.Text = Trim(DS.Tables(0).Rows(0).Item("Customer_Code"))
            ' The two address lines are joined with a comma. Trim only strips the outer spaces, so
            ' an empty Address2 leaves a trailing comma, as in "12 Main St,".
            TextBoxAddress.Text = Trim(DS.Tables(0).Rows(0).Item("Address1") + "," + DS.Tables(0).Rows(0).Item("Address2"))
            TextBoxBranch.Text = Trim(DS.Tables(0).Rows(0).Item("Branch_Name"))
            TextBoxBranch.Tag = Val(DS.Tables(0).Rows(0).Item("Branch_Id"))
            ' This choice decides the SelectedIndex test in the grid loop, which picks the detail
            ' id kept on the ordered-quantity cell.
            ComboBoxInvoice.SelectedItem = "General"

            chkwithpartno.Enabled = True
            ' Only "E" marks an export invoice. Any other value checks the local option.
            If Trim(DS.Tables(0).Rows(0).Item("InvoiceType")) = "E" Then
                RbtExport.Checked = True
            Else
                RbtLocal.Checked = True
            End If

            tbContainerNo.Text = Trim(DS.Tables(0).Rows(0).Item("ContainerNo"))
            tbSealNo.Text = Trim(DS.Tables(0).Rows(0).Item("SealNo"))
            tbWeight.Text = Trim(DS.Tables(0).Rows(0).Item("Weight"))
            tbCountryOfOrigin.Text = Trim(DS.Tables(0).Rows(0).Item("CountryOfOrigin"))
            txtExcise.Text = Val(DS.Tables(0).Rows(0).Item("SalesExciseAmt"))
            txtOrderNo.Text = Trim(DS.Tables(0).Rows(0).Item("Order_Reference_No"))
            ' The stored PO date is read as text and converted to a Date when it is assigned to
            ' the picker.
            DateTimePickerRefDate.Value = Trim(DS.Tables(0).Rows(0).Item("Cust_PO_Date"))
            txtOrderNo.Tag = Val(DS.Tables(0).Rows(0).Item("Order_Id"))
            txtSGSTAmt.Text = Format(Val(DS.Tables(0).Rows(0).Item("SGSTAmt")), Gen_Roundoff_Format)
            txtIGSTAmt.Text = Format(Val(DS.Tables(0).Rows(0).Item("IGSTAmt")), Gen_Roundoff_Format)
            txtStateCode.Text = Trim(DS.Tables(0).Rows(0).Item("StateCode"))
            ' The state is selected by its id as a string, so a StateId of 33 selects the item
            ' whose value is "33".
            CmbState.SelectedValue = CStr(Val(DS.Tables(0).Rows(0).Item("StateId")))
            ' ChangeStatic runs only when Get_Special_User is "N".
            If (Get_Special_User = "N") Then Call ChangeStatic()

            ' The ledger file is read from the program folder. Its first table is searched for
            ' every GST percentage in the loop. If the file is missing, ReadXml throws and the
            ' catch block reports it.
            Dim xmlFile As String = Application.StartupPath & "\Taxledgetdetails.Xml"
            Dim new_ds As New DataSet
            new_ds.ReadXml(xmlFile)


            ' getupdateId collects each row's order id and PI id in turn. Any order id of 0 from
            ' Val still adds "0,".
            Dim getupdateId As String = ""
            Dim x As Long = 0

            With GridDetails

                ' The grid is sized to the detail rows. Grid rows are 1-based, so table row i is
                ' written to grid row i + 1.
                .MaxRows = DS.Tables(1).Rows.Count
                For a_int_tempcount = 0 To DS.Tables(1).Rows.Count - 1
                    .Row = a_int_tempcount + 1
                    .Col = COLSno
                    ' Every row's serial-number cell is set to 1.
                    .Value = 1

                    .Row = a_int_tempcount + 1
                    .Col = COLCustDCNo
                    .Text = ""
                    .CellTag = ""


                    .Row = a_int_tempcount + 1
                    .Col = COLOrderNo
                    .Text = ""
                    ' The order id is kept in the hidden cell tag, and the cell text is left
                    ' blank.
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Order_Id"))
                    getupdateId = getupdateId & Val(.CellTag) & ","

                    .Row = a_int_tempcount + 1
                    .Col = COLPINo
                    .Text = ""
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("PIId"))
                    getupdateId = getupdateId & Val(.CellTag) & ","
                    ' getId takes the list without its trailing comma, and the next pass goes on
                    ' after that comma. For two rows the result is "o1,p1,o2,p2".
                    Me.getId = VB.Left(getupdateId, getupdateId.Length - 1)


                    .Row = a_int_tempcount + 1
                    .Col = COLCategory
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Category_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Category_Id"))

                    .Row = a_int_tempcount + 1
                    .Col = COLItemCode
                    ' When ProductCodeRequired is "Y", the item column shows the product detail
                    ' code. Otherwise it shows ItemCode.
                    If ProductCodeRequired = "Y" Then
                        .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Product_Details_Code"))
                    Else
                        .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("ItemCode"))
                    End If

                    .Row = a_int_tempcount + 1
                    .Col = COLDesc
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Product_Details_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Product_Details_Id"))

                    .Row = a_int_tempcount + 1
                    .Col = COLBrand
                    ' Brand and category are shown together, as in "Acme/Cables".
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Brand")) & "/" & Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Category_Description"))

                    .Row = a_int_tempcount + 1
                    .Col = COLHSNCode
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("PHSNCode"))

                    .Row = a_int_tempcount + 1
                    .Col = COLOtherDesc
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("OtherDesc"))
                    ' The order detail id is kept on the other-description cell.
                    .CellTag = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Order_Dtl_ID"))

                    .Row = a_int_tempcount + 1
                    .Col = COLSec_Unit
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("UOM_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("UOM_Id"))

                    .Row = a_int_tempcount + 1
                    .Col = COLPri_Unit
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("PUOM_Description"))
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Pri_UomId"))

                    ' Row is not set again here; it is still the row chosen for the primary-unit
                    ' cell.
                    .Col = COLOrderedQty
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Order_Qty"))


                    ' With invoice index 1 the cell tag keeps the sales-order detail id. Otherwise
                    ' it keeps the proforma detail id.
                    If ComboBoxInvoice.SelectedIndex = 1 Then
                        .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("SO_Dtl_Id"))
                    Else
                        .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("PI_Detail_Id"))
                    End If

                    .Col = COLBalQty
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("BalanceQty"))
                    ' The balance cell tag is reset to 0 for every loaded row.
                    .CellTag = 0

                    .Row = a_int_tempcount + 1
                    .Col = COLPurRate
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Purchase_Rate"))
                    ' The delivery challan detail id is kept on the purchase-rate cell.
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Delivery_Chellan_Detail_Id"))

                    .Row = a_int_tempcount + 1
                    .Col = COLSec_Qty
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Quantity"))

                    ' With three-digit rates, 12.5 shows as "12.500" and the cell type is left
                    ' alone. Otherwise it shows as "12.50" and the cell becomes a number cell.
                    If ThreedigitsReqinSales = "Y" Then
                        .Row = a_int_tempcount + 1
                        .Col = COLSec_Rate
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Rate")), "#0.000")

                        .Row = a_int_tempcount + 1
                        .Col = COLPri_Rate
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Pri_Rate")), "#0.000")
                    Else
                        .Row = a_int_tempcount + 1
                        .Col = COLSec_Rate
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Rate")), "#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .Row = a_int_tempcount + 1
                        .Col = COLPri_Rate
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Pri_Rate")), "#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If


                    .Row = a_int_tempcount + 1
                    .Col = COLPri_Qty
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Pri_Qty"))

                    .Row = a_int_tempcount + 1
                    .Col = COLCSTPer
                    ' SetText writes the CST percentage by column and row directly, without using
                    ' the current Row and Col.
                    .SetText(COLCSTPer, a_int_tempcount + 1, Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("CST_Percentage")), Gen_Roundoff_Format))
                    .Row = a_int_tempcount + 1
                    .Col = COLGSTPer
                    .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("GSTPer")), Gen_Roundoff_Format)

                    ' GST% is kept as a Single before halving, so any fraction stays in the
                    ' split. For example, 18 gives CGST 9, SGST 9 and IGST 18.
                    Dim taxpert As Single = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("GSTPer")), Gen_Roundoff_Format)

                    .Row = a_int_tempcount + 1
                    .Col = COLCGSTPer
                    .Text = Format(Val(taxpert / 2), Gen_Roundoff_Format)
                    Dim CGSTTAX As Single = Format(Val(taxpert / 2), Gen_Roundoff_Format)

                    ' The percentage cell becomes static text, so it is shown but cannot be typed
                    ' into.
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    ' A ledger is looked up only for a non-zero percentage. With a zero rate, the
                    ' CGST description cell keeps its earlier contents.
                    If Val(.Text) <> 0 Then
                        ' The filter compares TaxPer as text with the Single value, so a CGST rate
                        ' of 9 must match a stored TaxPer of "9". The first match gives the ledger
                        ' name and its id.
                        Dim dr As DataRow() = new_ds.Tables(0).Select("TaxPer ='" & CGSTTAX & "'AND TaxCat = 'CGST'")
                        If dr.Length > 0 Then
                            .Row = a_int_tempcount + 1
                            .Col = COLCGSTDesc
                            .Text = Trim(dr(0)("Customer_Name"))
                            .CellTag = Val(dr(0)("Customer_Id"))
                        Else
                            ' A missing ledger shows this message once per affected row, and
                            ' loading carries on.
                            MsgBox("Records Not Found", vbCritical)
                        End If
                    End If

                    .Row = a_int_tempcount + 1
                    .Col = COLSGSTPer
                    .Text = Format(Val(taxpert / 2), Gen_Roundoff_Format)
                    Dim SGSTTax As Single = Val(taxpert / 2)

                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    If Val(.Text) <> 0 Then
                        ' The SGST lookup works like the CGST one but with category SGST, again
                        ' using half the GST rate.
                        Dim dr As DataRow() = new_ds.Tables(0).Select("TaxPer ='" & SGSTTax & "'AND TaxCat = 'SGST' ")
                        If dr.Length > 0 Then
                            .Row = a_int_tempcount + 1
                            .Col = COLSGSTDesc
                            .Text = Trim(dr(0)("Customer_Name"))
                            .CellTag = Val(dr(0)("Customer_Id"))
                        Else
                            MsgBox("Records Not Found", vbCritical)
                        End If
                    End If

                    .Row = a_int_tempcount + 1
                    .Col = COLIGSTPer
                    .Text = Format(Val(taxpert), Gen_Roundoff_Format)
                    Dim IGSTTax As Single = Val(taxpert)
                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    If Val(.Text) <> 0 Then
                        ' IGST is matched at the full GST rate. For 18 it looks for TaxPer "18"
                        ' with category IGST.
                        Dim dr As DataRow() = new_ds.Tables(0).Select(" TaxPer ='" & IGSTTax & "' AND TaxCat = 'IGST' ")
                        If dr.Length > 0 Then
                            .Row = a_int_tempcount + 1
                            .Col = COLIGSTDesc
                            .Text = Trim(dr(0)("Customer_Name"))
                            .CellTag = Val(dr(0)("Customer_Id"))
                        Else
                            MsgBox("Records Not Found", vbCritical)
                        End If


                    End If

                    .Row = a_int_tempcount + 1
                    .Col = COLDiscountPer
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Discount_Percentage"))
                    ' The discount cell tag holds ConQty, not a discount value.
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("ConQty"))

                    .Row = a_int_tempcount + 1
                    .Col = COLAmount
                    ' The stored amount is shown as read, not recalculated from quantity and rate.
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Amount"))

                    .Row = a_int_tempcount + 1
                    .Col = COLProcessRate
                    If ThreedigitsReqinSales = "Y" Then
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("ProcRate")), "#0.000")
                    Else
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("ProcRate")), "#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If

                    .Row = a_int_tempcount + 1
                    .Col = COLAct_Qty
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Act_Qty"))

                    ' For lines that came from a delivery challan, the actual-quantity cell
                    ' becomes static and right-aligned, so it cannot be edited.
                    If Val(DS.Tables(1).Rows(a_int_tempcount).Item("Delivery_Chellan_No")) <> 0 Then
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    End If

                    .Row = a_int_tempcount + 1
                    .Col = COLAct_PurchaseRate
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Act_PurchaseRate"))

                    .Row = a_int_tempcount + 1
                    .Col = COLMRP
                    ' MRP always shows two decimals, whatever the three-digit setting is.
                    .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("MRP_Rate")), "#0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = a_int_tempcount + 1
                    .Col = COLNetrate
                    If ThreedigitsReqinSales = "Y" Then
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("NetRate")), "#0.000")
                    Else
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("NetRate")), "#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If


                    .Row = a_int_tempcount + 1
                    .Col = COLAct_Rate
                    If ThreedigitsReqinSales = "Y" Then
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Act_Rate")), "#0.000")
                    Else
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Act_Rate")), "#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If

                    .Row = a_int_tempcount + 1
                    .Col = COLAct_Unit
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("Act_UOMDesc"))
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("Act_UOM"))

                    .Row = a_int_tempcount + 1
                    .Col = COLProcessRateinAED
                    .Text = Val(DS.Tables(1).Rows(a_int_tempcount).Item("ProcRateinAED"))

                    .Row = a_int_tempcount + 1
                    .Col = COLDiscAmt
                    .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("SalesDiscAmt")), Gen_Roundoff_Format)

                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = a_int_tempcount + 1
                    .Col = COLExciseLedger
                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("SalesExcise_Duty"))
                    .CellTag = Val(DS.Tables(1).Rows(a_int_tempcount).Item("SalesExciseId"))

                    .Row = a_int_tempcount + 1
                    .Col = COLExcisePer

                    .Text = Trim(DS.Tables(1).Rows(a_int_tempcount).Item("SalesExcisePer"))


                    .Row = a_int_tempcount + 1
                    .Col = COLSerial
                    ' The serial flag sits in the cell tag. When it is "N", the serial cell
                    ' becomes static text.
                    .CellTag = VB.Trim(DS.Tables(1).Rows(a_int_tempcount).Item("CheckBoxSerialNo"))
                    If Trim(.CellTag) = "N" Then
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    End If

                    .Row = a_int_tempcount + 1
                    .Col = ColProductSalesRate
                    If ThreedigitsReqinSales = "Y" Then
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Sales_Rate")), "#0.000")
                    Else
                        .Text = Format(Val(DS.Tables(1).Rows(a_int_tempcount).Item("Sales_Rate")), "#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                    End If

                Next a_int_tempcount

                ' The grid's panel is hidden once every row is loaded.
                PanelSpread.Visible = False
            End With
            ' AltMsg is cleared here and set again only if the lock check below finds a line that
            ' blocks editing.
            AltMsg = False

            ' The lock check runs only when editing an existing bill, and only after the whole
            ' grid is filled. The first line with a sold-back quantity or a returned rate stops
            ' the loop.
            If Optype <> "New" Then
                For a_Int_Count = 0 To DS.Tables(1).Rows.Count - 1
                    If Val(DS.Tables(1).Rows(a_Int_Count).Item("Sec_SoldQty")) > 0 Then
                        ' Hiding toolbar buttons 1 and 2 and showing the caption tells the user
                        ' why the bill cannot be changed.
                        tbrGeneral.Buttons(1).Visible = False
                        tbrGeneral.Buttons(2).Visible = False
                        Enable_Disable_Controls(True)
                        LabelPaymentCaption.Text = "Can't Edit or Delete. Some Items Has Return By Customer"
                        LabelPaymentCaption.Visible = True
                        AltMsg = True
                        Exit Sub
                    End If
                    ' A returned rate above zero means a credit note exists, and this locks the
                    ' bill the same way.
                    If Val(DS.Tables(1).Rows(a_Int_Count).Item("Pri_ReturnedRate")) > 0 Then
                        tbrGeneral.Buttons(1).Visible = False
                        tbrGeneral.Buttons(2).Visible = False
                        Enable_Disable_Controls(True)
                        LabelPaymentCaption.Text = "Can't Edit or Delete.Credit note raised"
                        LabelPaymentCaption.Visible = True
                        AltMsg = True
                        Exit Sub
                    End If
                Next
            End If
        Catch ex As Exception
            ' Any error, such as a missing column or a value that cannot be converted, ends the
            ' load here. The grid is left as far as it got, and the message is shown under the
            ' form's title.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


#End Region

End Class
End Namespace
