' Loads one saved sales bill from a stored procedure called through the web service, then fills
' the header controls from the first result table and the line grid from the second. A third
' table, when present, is kept as the serial-number table. Each grid line takes one of two fill
' paths, chosen by its Update_DN_Qty: with a nonzero value the filled cells are set to static
' text, and with zero most cells keep their current type while several rate and quantity cells
' become number cells. The CGST, SGST and IGST ledger names are looked up in Taxledgetdetails.Xml
' in the startup folder. The method leaves its results in shared form state (DS, serialdt, getId,
' AltMsg) and, for bills that are not new, locks the form when any line shows a return or a
' returned rate.
Imports System.Xml
Imports System.Math
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports FPUSpreadADO
Imports FPUSpreadADO.CellTypeConstants


Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the bill id from a control Tag, so the caller must have set Optype and the matching
    ''' Tag first. ComboBoxInvoice must already hold its items, because the line loop reads its
    ''' SelectedIndex after the header sets it. Any failure after the header starts filling leaves
    ''' the controls partly loaded, since the Catch only reports the error.
    ''' </summary>
    Private Sub Retrive_Edit()
        Try
            Dim Localdiscamount As Double = 0
            Dim LocalIGSTAmt As Double = 0
            Dim LocalCGSTAmt As Double = 0
            Dim LocalSGSTAmt As Double = 0
            Dim xmlstr As String
            Dim Xmldoc As New System.Xml.XmlDocument
            Dim myWovenService As WovenServ.WovenService = New WovenServ.WovenService
            Dim sqlParams(0) As WovenServ.SqlParameter
            sqlParams(0) = New WovenServ.SqlParameter
            sqlParams(0).ParameterName = "@Sales_Bill_Id"
            sqlParams(0).DbType = WovenServ.DbType.Int64
            ' For a new bill the id comes from txtboxrepeat.Tag, and for any other Optype from
            ' TextboxBillNo.Tag. Val turns a Tag of "125" into 125, and an empty or non-numeric
            ' Tag into 0.
            If Optype = "New" Then
                sqlParams(0).Value = Val(txtboxrepeat.Tag)
            Else
                sqlParams(0).Value = Val(TextboxBillNo.Tag)
            End If
            ' The service returns an XML node. Its OuterXml text is handed to GetDataSet, whose
            ' result replaces DS for the rest of the form.
            xmlstr = myWovenService.FillDatasetFromProcedure("USP_Sales_Bill_Retrive_Edit", sqlParams).OuterXml
            DS = GetDataSet(xmlstr, "")
            ' These four guards run before any control is touched. A missing dataset, fewer than
            ' two tables, no header row or no line rows all leave the form exactly as it was. A
            ' bill with a header but no lines therefore loads nothing at all.
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count < 2 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub
            If DS.Tables(1).Rows.Count = 0 Then Exit Sub
            ' The optional third table is renamed before it is assigned, so any code that reads
            ' serialdt sees the name TblSerialNoHdr. With only two tables, serialdt keeps whatever
            ' it held before this call.
            If DS.Tables.Count >= 3 Then
                DS.Tables(2).TableName = "TblSerialNoHdr"
                serialdt = DS.Tables(2)
            End If
            TextBoxCustomerName.Text = Trim(DS.Tables(0).Rows(0).Item("Customer_Name"))
            ' Customer_ID is stored twice: as a number in the name box's Tag and as trimmed text
            ' in the code box's Tag.
            TextBoxCustomerName.Tag = Val(DS.Tables(0).Rows(0).Item("Customer_ID"))
            TextBoxCustomerCode.Tag = Trim(DS.Tables(0).Rows(0).Item("Customer_ID"))
            TextBoxCustomerCode.Text = Trim(DS.Tables(0).Rows(0).Item("Customer_Code"))
            ' The two address lines are joined with a comma, and Trim only removes outer spaces.
            ' Address1 "12 Main St" with an empty Address2 therefore shows "12 Main St,".
            TextBoxAddress.Text = Trim((DS.Tables(0).Rows(0).Item("Address1") + "," + DS.Tables(0).Rows(0).Item("Address2")))
            TextBoxBranch.Text = Trim(DS.Tables(0).Rows(0).Item("Branch_Name"))
            TextBoxBranch.Tag = Val(DS.Tables(0).Rows(0).Item("Branch_Id"))
            ' Stored codes "From DN" and "From PI" map to the longer texts shown in the combo. Any
            ' other stored value is selected as it stands, and only that case enables
            ' chkwithpartno.
            If Trim(DS.Tables(0).Rows(0).Item("SalesInvoice")) = "From Sales Order" Then
                ComboBoxInvoice.SelectedItem = "From Sales Order"
                chkwithpartno.Enabled = False
            ElseIf Trim(DS.Tables(0).Rows(0).Item("SalesInvoice")) = "From DN" Then
                ComboBoxInvoice.SelectedItem = "From Delivery Challan"
                chkwithpartno.Enabled = False
            ElseIf Trim(DS.Tables(0).Rows(0).Item("SalesInvoice")) = "From PI" Then
                ComboBoxInvoice.SelectedItem = "From Proforma Invoice"
                chkwithpartno.Enabled = False

            Else
                ComboBoxInvoice.SelectedItem = Trim(DS.Tables(0).Rows(0).Item("SalesInvoice"))
                chkwithpartno.Enabled = True
            End If
            ' Only "E" selects export. Any other value, blank included, selects local.
            If Trim(DS.Tables(0).Rows(0).Item("InvoiceType")) = "E" Then
                Me.RbtExport.Checked = True
            Else
                Me.RbtLocal.Checked = True
            End If

            tbContainerNo.Text = Trim(DS.Tables(0).Rows(0).Item("ContainerNo"))
            tbSealNo.Text = Trim(DS.Tables(0).Rows(0).Item("SealNo"))
            tbWeight.Text = Trim(DS.Tables(0).Rows(0).Item("Weight"))
            tbCountryOfOrigin.Text = Trim(DS.Tables(0).Rows(0).Item("CountryOfOrigin"))
            txtExcise.Text = Val(DS.Tables(0).Rows(0).Item("SalesExciseAmt"))
            txtOrderNo.Text = Trim(DS.Tables(0).Rows(0).Item("Order_Reference_No"))
            ' CDate throws on a blank or unreadable date. The Catch then reports it, and every
            ' control set above keeps its new value.
            DateTimePickerRefDate.Value = CDate(Trim(DS.Tables(0).Rows(0).Item("Order_Reference_Date")))
            txtOrderNo.Tag = Val(DS.Tables(0).Rows(0).Item("Order_Id"))
            ' Both header GST amounts pass through Val, so a blank becomes 0 and is formatted with
            ' the shared Gen_Roundoff_Format.
            txtSGSTAmt.Text = Format(Val(DS.Tables(0).Rows(0).Item("SGSTAmt")), Gen_Roundoff_Format)
            txtIGSTAmt.Text = Format(Val(DS.Tables(0).Rows(0).Item("IGSTAmt")), Gen_Roundoff_Format)
            txtStateCode.Text = Trim(DS.Tables(0).Rows(0).Item("StateCode"))
            ' StateId goes through Val and back to text, so a stored "07" selects the value "7".
            CmbState.SelectedValue = CStr(Val(DS.Tables(0).Rows(0).Item("StateId")))
            ' ChangeStatic runs only when Get_Special_User returns "N".
            If TBSMODCommon.Get_Special_User = "N" Then ChangeStatic()
            ' The tax ledger file is read again on each call. Its first table must carry the
            ' TaxPer, TaxCat, Customer_Name and Customer_Id columns that the Select calls below
            ' rely on. A missing file throws here, before the grid is touched.
            Dim Xmlfilepath As String = System.Windows.Forms.Application.StartupPath & "\Taxledgetdetails.Xml"
            Dim ds1 As New DataSet
            ds1.ReadXml(Xmlfilepath)

            ' localDeliveryID and LocalOrderID live outside the loop, so they carry values across
            ' every line of the bill.
            Dim branchid As Object
            Dim localDeliveryID As String = ""
            Dim LocalOrderID As Long = 0
            With Me.GridDetails
                ' The grid is resized to the line count. Grid rows are 1-based, so data row i is
                ' written to grid row i + 1 throughout the loop.
                .MaxRows = DS.Tables(1).Rows.Count
                For i As Integer = 0 To DS.Tables(1).Rows.Count - 1
                    .Row = i + 1
                    .Col = COLSno
                    ' Every line gets 1 in the serial column.
                    .Value = 1
                    .Row = i + 1
                    .Col = COLCustDCNo
                    ' A zero or blank challan number clears the cell and its tag, and adds nothing
                    ' to localDeliveryID.
                    If Val(DS.Tables(1).Rows(i)("Delivery_Chellan_No")) <> 0 Then
                        .Text = Val(DS.Tables(1).Rows(i)("Delivery_Chellan_No"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Delivery_Chellan_Id"))
                        ' localDeliveryID is shared by all lines and is never cleared inside the
                        ' loop, so getId takes the text built up over every line so far. For a
                        ' first line with DC 12 and order 7 and no PI, the text is "12,7,", and
                        ' the trim below gives getId "12,7".
                        localDeliveryID = localDeliveryID & Val(.CellTag) & ","
                    Else
                        .Text = ""
                        .CellTag = ""
                    End If
                    ' Update_DN_Qty chooses the fill path. Nonzero sends the line down this
                    ' branch, where nearly every cell is made static text. Zero sends it to the
                    ' Else branch further down, which leaves most cell types as they are.
                    If Val(DS.Tables(1).Rows(i)("Update_DN_Qty")) <> 0 Then
                        ' A nonzero order id is shown and its id appended. LocalOrderID is
                        ' overwritten on each such line, so after the loop it holds the last
                        ' nonzero order id in the bill.
                        If Val(DS.Tables(1).Rows(i)("Order_Id")) <> 0 Then
                            .Row = i + 1
                            .Col = COLOrderNo
                            .Text = Trim(DS.Tables(1).Rows(i)("Order_No"))
                            .CellTag = Val(DS.Tables(1).Rows(i)("Order_Id"))
                            LocalOrderID = Val(.CellTag)
                            .CellType = CellTypeStaticText
                            localDeliveryID = localDeliveryID & Val(.CellTag) & ","
                        Else
                            ' In this branch a zero order id clears the text and tags the cell
                            ' with 0, and adds nothing to localDeliveryID.
                            .Row = i + 1
                            .Col = COLOrderNo
                            .Text = ""
                            .CellTag = Val(DS.Tables(1).Rows(i)("Order_Id"))
                            .CellType = CellTypeStaticText
                        End If
                        ' The PI column shows Quotation_No and is tagged with PIId. Only a nonzero
                        ' PIId is appended here.
                        If Val(DS.Tables(1).Rows(i)("PIId")) <> 0 Then
                            .Row = i + 1
                            .Col = COLPINo
                            .Text = Trim(DS.Tables(1).Rows(i)("Quotation_No"))
                            .CellTag = Val(DS.Tables(1).Rows(i)("PIId"))
                            .CellType = CellTypeStaticText
                            localDeliveryID = localDeliveryID & Val(.CellTag) & ","
                        Else
                            .Row = i + 1
                            .Col = COLPINo
                            .Text = ""
                            .CellTag = Val(DS.Tables(1).Rows(i)("PIId"))
                            .CellType = CellTypeStaticText
                        End If
                        ' In this branch the text can still be empty when the line has no challan,
                        ' order or PI. The length check then leaves getId with its previous value
                        ' rather than cutting an empty string.
                        If localDeliveryID.Length > 1 Then
                            getId = Strings.Left(localDeliveryID, localDeliveryID.Length - 1)
                        End If

                        .Row = i + 1
                        .Col = COLCategory
                        .Text = Trim(DS.Tables(1).Rows(i)("Category_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Category_Id"))
                        .CellType = CellTypeStaticText
                        .Row = i + 1
                        .Col = COLItemCode
                        ' ProductCodeRequired "Y" shows Product_Details_Code. Any other value
                        ' shows ItemCode.
                        If ProductCodeRequired = "Y" Then
                            .Text = Trim(DS.Tables(1).Rows(i)("Product_Details_Code"))
                            .CellType = CellTypeStaticText
                        Else
                            .Text = Trim(DS.Tables(1).Rows(i)("ItemCode"))
                            .CellType = CellTypeStaticText
                        End If
                        .Row = i + 1
                        .Col = COLDesc
                        .Text = Trim(DS.Tables(1).Rows(i)("Product_Details_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Product_Details_Id"))
                        .CellType = CellTypeStaticText
                        .Row = i + 1
                        .Col = COLBrand
                        ' The brand column shows brand and category joined by a slash, so brand
                        ' "X" with category "Pipes" gives "X/Pipes".
                        .Text = Trim(DS.Tables(1).Rows(i)("Brand")) + "/" + Trim(DS.Tables(1).Rows(i)("Category_Description"))
                        .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLHSNCode
                        .Text = Trim(DS.Tables(1).Rows(i)("PHSNCode"))
                        .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLOtherDesc
                        .Text = Trim(DS.Tables(1).Rows(i)("OtherDesc"))
                        ' The tag of the other-description cell holds Order_Dtl_ID as trimmed
                        ' text, not as a number from Val.
                        .CellTag = Trim(DS.Tables(1).Rows(i)("Order_Dtl_ID"))
                        .CellType = CellTypeStaticText


                        .Row = i + 1
                        .Col = COLSec_Unit
                        .Text = Trim(DS.Tables(1).Rows(i)("UOM_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("UOM_Id"))
                        .CellType = CellTypeStaticText


                        .Row = i + 1
                        .Col = COLPri_Unit
                        .Text = Trim(DS.Tables(1).Rows(i)("PUOM_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Pri_UomId"))
                        .CellType = CellTypeStaticText

                        .Col = COLOrderedQty
                        .Text = Trim(DS.Tables(1).Rows(i)("Order_Qty"))
                        ' This tag depends on the combo selection made from the header above.
                        ' Index 1 takes SO_Dtl_Id, and every other index takes PI_Detail_Id.
                        If ComboBoxInvoice.SelectedIndex = 1 Then
                            .CellTag = Val(DS.Tables(1).Rows(i)("SO_Dtl_Id"))

                        Else
                            .CellTag = Val(DS.Tables(1).Rows(i)("PI_Detail_Id"))
                        End If

                        ' Only an empty Optype shows BalanceQty and tags it with Update_DN_Qty.
                        ' "New" and any other value blank the cell and tag it 0.
                        If Optype = "" Then
                            .Col = COLBalQty
                            .Text = Trim(DS.Tables(1).Rows(i)("BalanceQty"))
                            .CellTag = Val(DS.Tables(1).Rows(i)("Update_DN_Qty"))
                            .CellType = CellTypeStaticText
                        Else
                            .Col = COLBalQty
                            .Text = ""
                            .CellTag = 0
                            .CellType = CellTypeStaticText
                        End If




                        ' An empty Optype shows MRP_Rate, and any other Optype shows MRP_Rate_P,
                        ' both to two decimals.
                        If Optype = "" Then
                            .Row = i + 1
                            .Col = COLMRP
                            .Text = Format(Val(DS.Tables(1).Rows(i)("MRP_Rate")), "#0.00")
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        Else
                            .Row = i + 1
                            .Col = COLMRP
                            .Text = Format(Val(DS.Tables(1).Rows(i)("MRP_Rate_P")), "#0.00")
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        End If
                        .Row = i + 1
                        .Col = COLPurRate
                        .Text = Val(DS.Tables(1).Rows(i)("Purchase_Rate"))
                        .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLSec_Qty
                        .Text = Val(DS.Tables(1).Rows(i)("Quantity"))
                        .CellType = CellTypeStaticText

                        ' ThreedigitsReqinSales "Y" shows rates to three places, so 12.5 becomes
                        ' "12.500"; otherwise it becomes "12.50". In this branch the cell type
                        ' ends as static text either way, because the last assignment wins.
                        If ThreedigitsReqinSales = "Y" Then
                            .Row = i + 1
                            .Col = COLSec_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Rate")), "#0.000")
                            .CellType = CellTypeStaticText

                            .Row = i + 1
                            .Col = COLPri_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Pri_Rate")), "#0.000")
                            .CellType = CellTypeStaticText
                        Else
                            .Row = i + 1
                            .Col = COLSec_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Rate")), "#0.00")
                            .CellType = CellTypeNumber
                            .CellType = CellTypeStaticText

                            .Row = i + 1
                            .Col = COLPri_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Pri_Rate")), "#0.00")
                            .CellType = CellTypeNumber
                            .CellType = CellTypeStaticText
                        End If
                        .Row = i + 1
                        .Col = COLPri_Qty
                        .Text = Val(DS.Tables(1).Rows(i)("Pri_Qty"))
                        .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLCSTPer
                        ' SetText writes by explicit column and row. Row and Col are still set
                        ' first so that the CellType line after it acts on the same cell.
                        .SetText(COLCSTPer, i + 1, Format(Val(DS.Tables(1).Rows(i)("CST_Percentage")), Gen_Roundoff_Format))
                        .CellType = CellTypeStaticText


                        .Row = i + 1
                        .Col = COLGSTPer
                        .Text = Format(Val(DS.Tables(1).Rows(i)("GSTPer")), Gen_Roundoff_Format)
                        ' F_tax is a Single, so the formatted GST percentage keeps any fraction
                        ' when it is split. With GSTPer 18 the line gets CGST 9, SGST 9
                        ' and IGST 18. With GSTPer 5 it gets 2.5, 2.5 and 5.
                        Dim F_tax As Single = Format(Val(DS.Tables(1).Rows(i)("GSTPer")), Gen_Roundoff_Format)
                        .Row = i + 1
                        .Col = COLCGSTPer
                        .Text = Format(Val(F_tax / 2.0), Gen_Roundoff_Format)
                        Dim F_taxCGST As Single = Format(Val(F_tax / 2.0), Gen_Roundoff_Format)
                        .CellType = CellTypeStaticText
                        ' The ledger lookup runs only for a nonzero rate, so a 0% line gets no
                        ' description and no message.
                        If Val(.Text) <> 0 Then
                            ' The filter compares TaxPer as text and needs an exact match with the
                            ' XML. A CGST of 2.5 looks for '2.5', and a stored '2.50' would not
                            ' match. When no row is found, a critical message appears and the
                            ' description cell keeps whatever it held.
                            Dim ds_CGST() As DataRow = ds1.Tables(0).Select(" TaxPer ='" & F_taxCGST & "' AND TaxCat = 'CGST' ")
                            If ds_CGST.Length > 0 Then
                                .Row = i + 1
                                .Col = COLCGSTDesc
                                .Text = Trim(ds_CGST(0).Item("Customer_Name"))
                                .CellTag = Val(ds_CGST(0).Item("Customer_Id"))
                            Else
                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                            End If
                        End If

                        .Row = i + 1
                        .Col = COLSGSTPer
                        .Text = Format(Val(F_tax / 2.0), Gen_Roundoff_Format)
                        Dim F_taxSGST As Single = Format(Val(F_tax / 2.0), Gen_Roundoff_Format)
                        .CellType = CellTypeStaticText
                        ' SGST uses the same half-rate as CGST, so a 12% line looks for SGST
                        ' TaxPer '6'.
                        If Val(.Text) <> 0 Then
                            Dim ds_SGST() As DataRow = ds1.Tables(0).Select(" TaxPer ='" & F_taxSGST & "' AND TaxCat = 'SGST' ")
                            If ds_SGST.Length > 0 Then
                                .Row = i + 1
                                .Col = COLSGSTDesc
                                .Text = Trim(ds_SGST(0).Item("Customer_Name"))
                                .CellTag = Val(ds_SGST(0).Item("Customer_Id"))
                            Else
                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                            End If
                        End If

                        ' IGST takes the full rate. All three lookups run for each taxed line,
                        ' whether the bill is local or export, so one line can raise up to three
                        ' "Records Not Found" messages.
                        .Row = i + 1
                        .Col = COLIGSTPer
                        .Text = Format(Val(F_tax), Gen_Roundoff_Format)
                        .CellType = CellTypeStaticText
                        If Val(.Text) <> 0 Then
                            ' Here the Single F_tax is turned into text, so an 18 percent line
                            ' looks for TaxPer "18".
                            Dim ds_IGST() As DataRow = ds1.Tables(0).Select(" TaxPer ='" & F_tax.ToString & "' AND TaxCat = 'IGST' ")
                            If ds_IGST.Length > 0 Then
                                .Row = i + 1
                                .Col = COLIGSTDesc
                                .Text = Trim(ds_IGST(0).Item("Customer_Name"))
                                .CellTag = Val(ds_IGST(0).Item("Customer_Id"))

                            Else
                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                            End If
                        End If

                        .Row = i + 1
                        .Col = COLDiscountPer
                        .Text = Val(DS.Tables(1).Rows(i)("Discount_Percentage"))
                        ' The discount-percent cell carries ConQty in its tag, not a discount
                        ' value.
                        .CellTag = Val(DS.Tables(1).Rows(i)("ConQty"))
                        .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLAmount
                        ' Amount is written as a raw number from Val, with no format applied.
                        .Text = Val(DS.Tables(1).Rows(i)("Amount"))

                        .Row = i + 1
                        .Col = COLProcessRate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("ProcRate")), "#0.000")
                            .CellType = CellTypeStaticText
                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("ProcRate")), "#0.00")
                            .CellType = CellTypeNumber
                            .CellType = CellTypeStaticText
                        End If

                        .Row = i + 1
                        .Col = COLAct_Qty
                        .Text = Val(DS.Tables(1).Rows(i)("Act_Qty"))
                        .CellType = CellTypeStaticText
                        ' Act_Qty is already static text in this branch. Challan lines only add
                        ' right alignment here.
                        If Val(DS.Tables(1).Rows(i)("Delivery_Chellan_No")) <> 0 Then
                            .CellType = CellTypeStaticText
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        End If


                        .Row = i + 1
                        .Col = COLAct_PurchaseRate
                        .Text = Val(DS.Tables(1).Rows(i)("Act_PurchaseRate"))
                        .CellType = CellTypeStaticText
                        .Row = i + 1
                        .Col = COLNetRate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("NetRate")), "#0.000")
                            .CellType = CellTypeStaticText
                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("NetRate")), "#0.00")
                            .CellType = CellTypeNumber
                            .CellType = CellTypeStaticText
                        End If
                        .Row = i + 1
                        .Col = COLAct_Rate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Act_Rate")), "#0.000")
                            .CellType = CellTypeStaticText
                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Act_Rate")), "#0.00")
                            .CellType = CellTypeNumber
                            .CellType = CellTypeStaticText
                        End If

                        .Row = i + 1
                        .Col = COLAct_Unit
                        .Text = Trim(DS.Tables(1).Rows(i)("Act_UOMDesc"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Act_UOM"))
                        .CellType = CellTypeStaticText
                        .Row = i + 1
                        .Col = COLProcessRateinAED
                        .Text = Val(DS.Tables(1).Rows(i)("ProcRateinAED"))
                        .CellType = CellTypeStaticText


                        .Row = i + 1
                        .Col = COLDiscAmt
                        ' The discount amount is right-aligned as a number cell and then ends as
                        ' static text.
                        .Text = Format(Val(DS.Tables(1).Rows(i)("SalesDiscAmt")), Gen_Roundoff_Format)
                        .CellType = CellTypeNumber
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLExciseLedger
                        .Text = Trim(DS.Tables(1).Rows(i)("SalesExcise_Duty"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("SalesExciseId"))
                        .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLExcisePer
                        ' SalesExcisePer is shown as trimmed text, not through Val or a format.
                        .Text = Trim(DS.Tables(1).Rows(i)("SalesExcisePer"))
                        .CellType = CellTypeStaticText
                        .Row = i + 1
                        .Col = COLSerial
                        ' The serial cell's tag holds the CheckBoxSerialNo flag. "N" turns the
                        ' cell into static text, and any other value keeps its current cell type.
                        .CellTag = Trim(DS.Tables(1).Rows(i)("CheckBoxSerialNo"))
                        If Trim(.CellTag) = "N" Then
                            .CellType = CellTypeStaticText
                        End If
                        .Row = i + 1
                        .Col = COLProductSalesRate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Sales_Rate")), "#0.000")
                            .CellType = CellTypeStaticText
                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Sales_Rate")), "#0.00")
                            .CellType = CellTypeNumber
                            .CellType = CellTypeStaticText
                        End If
                    Else
                        ' Branch for lines with zero Update_DN_Qty. Here order and PI ids are
                        ' appended even when they are zero, so each line adds at least two
                        ' entries. A line with no challan, order 7 and no PI adds "7,0,", and
                        ' getId becomes "7,0" on the first such line.
                        If Val(DS.Tables(1).Rows(i)("Order_Id")) <> 0 Then
                            .Row = i + 1
                            .Col = COLOrderNo
                            .Text = Trim(DS.Tables(1).Rows(i)("Order_No"))
                            .CellTag = Val(DS.Tables(1).Rows(i)("Order_Id"))
                            LocalOrderID = Val(.CellTag)
                            localDeliveryID = localDeliveryID & Val(.CellTag) & ","
                        Else
                            .Row = i + 1
                            .Col = COLOrderNo
                            .Text = ""
                            .CellTag = Val(DS.Tables(1).Rows(i)("Order_Id"))
                            localDeliveryID = localDeliveryID & Val(.CellTag) & ","
                        End If
                        If Val(DS.Tables(1).Rows(i)("PIId")) <> 0 Then
                            .Row = i + 1
                            .Col = COLPINo
                            .Text = Trim(DS.Tables(1).Rows(i)("Quotation_No"))
                            .CellTag = Val(DS.Tables(1).Rows(i)("PIId"))
                            localDeliveryID = localDeliveryID & Val(.CellTag) & ","
                        Else
                            .Row = i + 1
                            .Col = COLPINo
                            .Text = ""
                            .CellTag = Val(DS.Tables(1).Rows(i)("PIId"))
                            localDeliveryID = localDeliveryID & Val(.CellTag) & ","
                        End If
                        ' The text is never empty here, because both id checks above always
                        ' append. Cutting off the trailing comma therefore needs no length check.
                        getId = Strings.Left(localDeliveryID, localDeliveryID.Length - 1)
                        .Row = i + 1
                        ' In this branch the category, item code, description, brand and HSN cells
                        ' are filled without setting a cell type. They keep whatever type the grid
                        ' column already has.
                        .Col = COLCategory
                        .Text = Trim(DS.Tables(1).Rows(i)("Category_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Category_Id"))

                        .Row = i + 1
                        .Col = COLItemCode
                        If ProductCodeRequired = "Y" Then
                            .Text = Trim(DS.Tables(1).Rows(i)("Product_Details_Code"))
                        Else
                            .Text = Trim(DS.Tables(1).Rows(i)("ItemCode"))
                        End If


                        .Row = i + 1
                        .Col = COLDesc
                        .Text = Trim(DS.Tables(1).Rows(i)("Product_Details_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Product_Details_Id"))
                        .Row = i + 1
                        .Col = COLBrand
                        .Text = Trim(DS.Tables(1).Rows(i)("Brand")) + "/" + Trim(DS.Tables(1).Rows(i)("Category_Description"))
                        .Row = i + 1
                        .Col = COLHSNCode
                        .Text = Trim(DS.Tables(1).Rows(i)("PHSNCode"))

                        .Row = i + 1
                        .Col = COLVouRef
                        ' Only this branch tags the voucher-reference cell, with
                        ' Delivery_Chellan_Detail_Id.
                        .CellTag = Val(DS.Tables(1).Rows(i)("Delivery_Chellan_Detail_Id"))

                        .Row = i + 1
                        .Col = COLOtherDesc
                        .Text = Trim(DS.Tables(1).Rows(i)("OtherDesc"))
                        .CellTag = Trim(DS.Tables(1).Rows(i)("Order_Dtl_ID"))

                        .Row = i + 1
                        .Col = COLSec_Unit
                        .Text = Trim(DS.Tables(1).Rows(i)("UOM_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("UOM_Id"))



                        .Row = i + 1
                        .Col = COLPri_Unit
                        .Text = Trim(DS.Tables(1).Rows(i)("PUOM_Description"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Pri_UomId"))


                        .Col = COLOrderedQty
                        .Text = Trim(DS.Tables(1).Rows(i)("Order_Qty"))
                        If ComboBoxInvoice.SelectedIndex = 1 Then
                            .CellTag = Val(DS.Tables(1).Rows(i)("SO_Dtl_Id"))

                        Else
                            .CellTag = Val(DS.Tables(1).Rows(i)("PI_Detail_Id"))
                        End If

                        ' Unlike the other branch, BalanceQty and its Update_DN_Qty tag are filled
                        ' whatever Optype is.
                        .Col = COLBalQty
                        .Text = Trim(DS.Tables(1).Rows(i)("BalanceQty"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Update_DN_Qty"))

                        .Row = i + 1
                        .Col = COLPurRate
                        .Text = Val(DS.Tables(1).Rows(i)("Purchase_Rate"))

                        .Row = i + 1
                        .Col = COLSec_Qty
                        .Text = Val(DS.Tables(1).Rows(i)("Quantity"))

                        ' With three decimals the rate cells keep their existing type. With two
                        ' decimals they become number cells and stay that way.
                        If ThreedigitsReqinSales = "Y" Then
                            .Row = i + 1
                            .Col = COLSec_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Rate")), "#0.000")
                            .Row = i + 1
                            .Col = COLPri_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Pri_Rate")), "#0.000")
                        Else
                            .Row = i + 1
                            .Col = COLSec_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Rate")), "#0.00")
                            .CellType = CellTypeNumber
                            .Row = i + 1
                            .Col = COLPri_Rate
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Pri_Rate")), "#0.00")
                            .CellType = CellTypeNumber
                        End If

                        .Row = i + 1
                        .Col = COLPri_Qty
                        .Text = Val(DS.Tables(1).Rows(i)("Pri_Qty"))

                        .Row = i + 1
                        .Col = COLCSTPer
                        .SetText(COLCSTPer, i + 1, Format(Val(DS.Tables(1).Rows(i)("CST_Percentage")), Gen_Roundoff_Format))

                        .Row = i + 1
                        .Col = COLGSTPer
                        .Text = Format(Val(DS.Tables(1).Rows(i)("GSTPer")), Gen_Roundoff_Format)
                        Dim F_tax As Single = Format(Val(DS.Tables(1).Rows(i)("GSTPer")), Gen_Roundoff_Format)

                        .Row = i + 1
                        .Col = COLCGSTPer
                        .Text = Format(Val(F_tax / 2.0), Gen_Roundoff_Format)
                        Dim F_taxCGST As Single = Format(Val(F_tax / 2.0), Gen_Roundoff_Format)
                        .CellType = CellTypeStaticText
                        If Val(.Text) <> 0 Then
                            ' Same CGST ledger lookup as in the other branch: the halved and
                            ' formatted rate must match TaxPer as text, for example '9' for an 18%
                            ' line.
                            Dim ds_CGST() As DataRow = ds1.Tables(0).Select("TaxPer ='" & F_taxCGST & "'AND TaxCat = 'CGST'")
                            If ds_CGST.Length > 0 Then
                                .Row = i + 1
                                .Col = COLCGSTDesc
                                .Text = Trim(ds_CGST(0).Item("Customer_Name"))
                                .CellTag = Val(ds_CGST(0).Item("Customer_Id"))
                            Else
                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                            End If
                        End If

                        .Row = i + 1
                        .Col = COLSGSTPer
                        .Text = Format(Val(F_tax / 2.0), Gen_Roundoff_Format)
                        ' Here the SGST rate for the filter is half of F_tax without the format
                        ' step, so a 5% line looks for '2.5'.
                        Dim F_taxSGST As Single = Val(F_tax / 2.0)
                        .CellType = CellTypeStaticText
                        If Val(.Text) <> 0 Then
                            Dim ds_SGST() As DataRow = ds1.Tables(0).Select("TaxPer ='" & F_taxSGST & "'AND TaxCat = 'SGST' ")
                            If ds_SGST.Length > 0 Then
                                .Row = i + 1
                                .Col = COLSGSTDesc
                                .Text = Trim(ds_SGST(0).Item("Customer_Name"))
                                .CellTag = Val(ds_SGST(0).Item("Customer_Id"))
                            Else
                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                            End If
                        End If

                        .Row = i + 1
                        .Col = COLIGSTPer
                        .Text = Format(Val(F_tax), Gen_Roundoff_Format)
                        ' The IGST filter uses F_tax unchanged, so an 18% line looks for '18'.
                        Dim F_taxIGST As Single = Val(F_tax)
                        .CellType = CellTypeStaticText
                        If Val(.Text) <> 0 Then
                            Dim ds_IGST() As DataRow = ds1.Tables(0).Select(" TaxPer ='" & F_taxIGST & "' AND TaxCat = 'IGST' ")
                            If ds_IGST.Length > 0 Then
                                .Row = i + 1
                                .Col = COLIGSTDesc
                                .Text = Trim(ds_IGST(0).Item("Customer_Name"))
                                .CellTag = Val(ds_IGST(0).Item("Customer_Id"))

                            Else
                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                            End If
                        End If
                        .Row = i + 1
                        .Col = COLDiscountPer
                        .Text = Val(DS.Tables(1).Rows(i)("Discount_Percentage"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("ConQty"))

                        .Row = i + 1
                        .Col = COLAmount
                        .Text = Val(DS.Tables(1).Rows(i)("Amount"))

                        .Row = i + 1
                        .Col = COLProcessRate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("ProcRate")), "#0.000")
                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("ProcRate")), "#0.00")
                            .CellType = CellTypeNumber
                        End If
                        .Row = i + 1
                        .Col = COLAct_Qty
                        .Text = Val(DS.Tables(1).Rows(i)("Act_Qty"))

                        ' With a challan number, AllowSalesQtyAgainstDC decides the
                        ' actual-quantity cell. "Y" makes it a number cell, and "N" makes it
                        ' right-aligned static text. Lines with no challan keep their existing
                        ' cell type.
                        If Val(DS.Tables(1).Rows(i)("Delivery_Chellan_No")) <> 0 And AllowSalesQtyAgainstDC = "Y" Then
                            .CellType = CellTypeNumber
                        ElseIf Val(DS.Tables(1).Rows(i)("Delivery_Chellan_No")) <> 0 And AllowSalesQtyAgainstDC = "N" Then

                            .CellType = CellTypeStaticText
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        End If


                        .Row = i + 1
                        .Col = COLAlreadyBilledQty
                        ' AlreadyBilledQty is filled only on this path, to two decimals.
                        .Text = Format(Val(DS.Tables(1).Rows(i)("AlreadyBilledQty")), "#0.00")
                        .Row = i + 1
                        .Col = COLAct_PurchaseRate
                        .Text = Val(DS.Tables(1).Rows(i)("Act_PurchaseRate"))

                        ' Same MRP rule as the other branch: an empty Optype reads MRP_Rate, and
                        ' any other reads MRP_Rate_P.
                        If Optype = "" Then
                            .Row = i + 1
                            .Col = COLMRP
                            .Text = Format(Val(DS.Tables(1).Rows(i)("MRP_Rate")), "#0.00")
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        Else
                            .Row = i + 1
                            .Col = COLMRP
                            .Text = Format(Val(DS.Tables(1).Rows(i)("MRP_Rate_P")), "#0.00")
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        End If
                        .Row = i + 1
                        .Col = COLNetRate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("NetRate")), "#0.000")
                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("NetRate")), "#0.00")
                            .CellType = CellTypeNumber
                        End If
                        .Row = i + 1
                        .Col = COLAct_Rate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Act_Rate")), "#0.000")

                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Act_Rate")), "#0.00")
                            .CellType = CellTypeNumber
                        End If
                        .Row = i + 1
                        .Col = COLAct_Unit
                        .Text = Trim(DS.Tables(1).Rows(i)("Act_UOMDesc"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("Act_UOM"))

                        .Row = i + 1
                        .Col = COLProcessRateinAED
                        .Text = Val(DS.Tables(1).Rows(i)("ProcRateinAED"))


                        .Row = i + 1
                        .Col = COLDiscAmt
                        .Text = Format(Val(DS.Tables(1).Rows(i)("SalesDiscAmt")), Gen_Roundoff_Format)
                        .CellType = CellTypeNumber
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        .Row = i + 1
                        .Col = COLExciseLedger
                        .Text = Trim(DS.Tables(1).Rows(i)("SalesExcise_Duty"))
                        .CellTag = Val(DS.Tables(1).Rows(i)("SalesExciseId"))

                        .Row = i + 1
                        .Col = COLExcisePer
                        .Text = Trim(DS.Tables(1).Rows(i)("SalesExcisePer"))
                        .Row = i + 1
                        .Col = COLSerial
                        .CellTag = Trim(DS.Tables(1).Rows(i)("CheckBoxSerialNo"))
                        ' As in the other branch, a serial flag of "N" makes the cell static text.
                        ' Other flags keep its type.
                        If Trim(.CellTag) = "N" Then .CellType = CellTypeStaticText

                        .Row = i + 1
                        .Col = COLProductSalesRate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Sales_Rate")), "#0.000")
                        Else
                            .Text = Format(Val(DS.Tables(1).Rows(i)("Sales_Rate")), "#0.00")
                            .CellType = CellTypeNumber
                        End If
                        branchid = DS.Tables(1).Rows(i).Item("Branch_Id")

                    End If


                Next i
            End With
            B1 = False
            B2 = False

            ' The already-billed and balance columns are shown only for combo index 2 when
            ' AllowSalesQtyAgainstDC is "Y". Otherwise their hidden state is left as it was.
            If ComboBoxInvoice.SelectedIndex = 2 And AllowSalesQtyAgainstDC = "Y" Then
                GridDetails.Col = COLAlreadyBilledQty
                GridDetails.ColHidden = False
                GridDetails.Col = COLBalQty
                GridDetails.ColHidden = False
            End If
            ' The spread panel is hidden once the grid has been loaded.
            PanelSpread.Visible = False

            If LocalOrderID <> 0 Then
            End If

            ' AltMsg is cleared first and set True only when the lock check below finds a line.
            ' Callers can read it after this method returns.
            AltMsg = False
            ' Only bills that are not new are checked. The first line with Sec_SoldQty above 0 or
            ' Pri_ReturnedRate above 0 stops the scan. Sold quantity is tested first, so a line
            ' with both shows the customer-return message.
            If Optype <> "New" Then
                For j As Integer = 0 To DS.Tables(1).Rows.Count - 1
                    If Val(DS.Tables(1).Rows(j).Item("Sec_SoldQty")) > 0 Then
                        ' Toolbar buttons 1 and 2 are hidden and Enable_Disable_Controls(True) is
                        ' called before the caption is shown and the method exits.
                        tbrGeneral.Buttons(1).Visible = False
                        tbrGeneral.Buttons(2).Visible = False
                        Call Enable_Disable_Controls(True)
                        LabelPaymentCaption.Text = "Can't Edit or Delete. Some Items Has Return By Customer"
                        LabelPaymentCaption.Visible = True
                        AltMsg = True
                        Exit Sub
                    ElseIf Val(DS.Tables(1).Rows(j).Item("Pri_ReturnedRate")) > 0 Then
                        tbrGeneral.Buttons(1).Visible = False
                        tbrGeneral.Buttons(2).Visible = False
                        Call Enable_Disable_Controls(True)
                        LabelPaymentCaption.Text = "Can't Edit or Delete.Credit note raised"
                        LabelPaymentCaption.Visible = True
                        AltMsg = True
                        Exit Sub
                    End If
                Next j
            End If


        Catch ex As Exception
            ' Any error, such as a missing column, a bad date or a missing tax file, is shown with
            ' the form's caption as the title. Controls filled before the error keep their values.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
End Namespace
