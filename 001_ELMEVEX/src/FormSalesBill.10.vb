' Loads delivery challan lines into the sales bill grid. Retrive_New adds a clause to the caller's
' SQL condition that skips challan detail lines already tagged in GridDetails. It fetches the
' remaining lines through a WovenService stored-procedure call and enriches them with product
' stock and a tax-ledger XML file read from the application folder. Each line is written into the
' grid, either appended after the last row or written over rows from the active row down, with GST
' percentages and, when automatic ledger selection is on, CGST/SGST/IGST ledgers per row.
' Form-level fields (branchArrayDC, FstbranchDC, FstRowDCId, B2, AvoidCammaDC) collect branch ids
' across calls, and the branch, contact and PO header fields are filled only when all loaded
' challans share one branch.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Imaging
Imports System.Web.Script.Serialization
Imports System.Linq
Imports Newtonsoft.Json
Imports FPUSpreadADO
Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Strcond is a SQL condition fragment that is sent to USP_MultipleDeliveryChellan_Retrive_DC
    ''' after the exclusion clause is added. Results go into the form-level DS and the grid, and
    ''' nothing is returned. Any exception is caught and dropped with no message, so a failure
    ''' partway through leaves the rows already written in the grid.
    ''' </summary>
    Private Sub Retrive_New(ByVal Strcond As String)
        Dim tmpXmlstr As String
        Try
            Dim Doc As New Xml.XmlDocument
            ' The stored procedure runs through WovenService. Its parameters use that service's
            ' own SqlParameter type, not the System.Data.SqlClient one.
            Dim sob As New WovenServ.WovenService
            Dim objval() As WovenServ.SqlParameter

            ' This single parameter carries the whole condition string as its value, including the
            ' exclusion clause built below.
            Dim ParamDeliveryChellanDetailId As New WovenServ.SqlParameter()
            ParamDeliveryChellanDetailId.ParameterName = "@Strcond"
            ParamDeliveryChellanDetailId.DbType = WovenServ.DbType.Int64
            Dim Strvou As String = ""
            ' Collects the Delivery_Chellan_Detail_Id values kept in the COLVouRef cell tags of
            ' every grid row. Rows whose tag is blank or zero are skipped because Val returns 0
            ' for them.
            For k As Integer = 1 To GridDetails.MaxRows
                GridDetails.Row = k
                GridDetails.Col = COLVouRef
                If Val(GridDetails.CellTag) <> 0 Then
                    Strvou = Strvou + CStr(Val(GridDetails.CellTag)) + ","
                End If
            Next
            ' Example: tags 101 and 102 build "101,102,", which is trimmed to "101,102" and
            ' appended as "Not in (101,102)", so lines already on the bill are not fetched again.
            ' With no tagged rows the condition is sent unchanged.
            If Len(Trim(Strvou)) > 0 Then
                Strvou = Microsoft.VisualBasic.Left(Strvou, Strvou.Length - 1)
                Strcond = Strcond & " And DC.Delivery_Chellan_Detail_Id Not in (" & Strvou & ")"
            End If

            ParamDeliveryChellanDetailId.Value = Strcond

            objval = New WovenServ.SqlParameter() {ParamDeliveryChellanDetailId}

            ' The service returns an XML document, and its OuterXml is turned back into a DataSet
            ' by GetDataSet.
            tmpXmlstr = sob.FillDatasetFromProcedure("USP_MultipleDeliveryChellan_Retrive_DC", objval).OuterXml

            ' DS is a form-level field, so the fetched challan lines stay available to other
            ' methods of the form after this call.
            DS = GetDataSet(tmpXmlstr, "")

            ' Each of the three checks below shows the same message and returns focus to the
            ' customer box: no DataSet, no table, or an empty first table. Passing all three
            ' guarantees at least one row. The comma trimming at the end relies on that, since
            ' every row adds one id and one comma to each list.
            If DS Is Nothing Then
                MsgBox("DC Not available For This Ledger", MsgBoxStyle.Information, Me.Text)
                Me.TextBoxCustomerName.Focus()
                Exit Sub
            End If
            If DS.Tables.Count < 1 Then
                MsgBox("DC Not available For This Ledger", MsgBoxStyle.Information, Me.Text)
                Me.TextBoxCustomerName.Focus()
                Exit Sub
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("DC Not available For This Ledger", MsgBoxStyle.Information, Me.Text)
                Me.TextBoxCustomerName.Focus()
                Exit Sub
            End If
            ' Only the first returned line's order reference is used, and a blank reference leaves
            ' the order number and date as they were. Both may be overwritten again by the branch
            ' query at the end.
            If Trim(DS.Tables(0).Rows(0).Item("Order_Ref_Num")) <> "" Then
                txtOrderNo.Text = Trim(DS.Tables(0).Rows(0).Item("Order_Ref_Num"))
                DateTimePickerRefDate.Value = Trim(DS.Tables(0).Rows(0).Item("DNOrder_Ref_date"))
            End If
            ' Builds a comma list of product ids for the stock query. Ids 5 and 9 give ",5,9", and
            ' Mid from position 2 drops the leading comma to give "5,9".
            Dim ProductId5 As String = ""
            Dim dtrows15() As DataRow = DS.Tables(0).Select()
            For i As Integer = 0 To dtrows15.Length - 1
                ProductId5 += "," & dtrows15(i)("Product_Details_Id")
            Next
            ProductId5 = Mid(ProductId5, 2)
            Dim DSSTock As New DataSet

            ' Stock for those products in the current branch. It is searched per row below to
            ' record the on-hand quantity.
            DSSTock = Get_Stock2(ProductId5, gblBranchId)
            '''''========For TAXLEDGER
            Dim sPath = Application.StartupPath + "\Taxledgetdetails.Xml"
            Dim DSTaxLEdger As New DataSet
            DSTaxLEdger.ReadXml(sPath)

            ' DCRefId ends up holding the last processed line's challan id. strDCVouRefStr
            ' collects every line's challan id, each followed by a comma, for the branch query.
            Dim DCRefId As Long = 0
            Dim strDCVouRefStr As String = ""

            With GridDetails
                ' When the active row is the last row, the lines are appended. Otherwise they are
                ' written over rows starting at the active row.
                If .MaxRows = .ActiveRow Then
                    For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                        ' Each line goes into the current last row. MaxRows grows at the end of
                        ' the iteration, so the next line and the trailing blank row land below
                        ' it.
                        .Row = .MaxRows
                        .Col = COLSno
                        ' The serial column gets "1" here, not a running number.
                        .Text = CStr(1)

                        .Row = .MaxRows
                        .Col = COLCustDCNo
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Delivery_Chellan_No"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id"))
                        ' The detail id is kept only when the invoice combo is on its third entry.
                        ' These are the tags collected at the top of the method, so lines loaded
                        ' in other modes are not excluded on a later call.
                        If ComboBoxInvoice.SelectedIndex = 2 Then
                            .Row = .MaxRows
                            .Col = COLVouRef
                            .CellTag = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Detail_Id"))
                        End If
                        .Row = .MaxRows
                        .Col = COLCategory
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Category_Description"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Category_Id"))

                        .Row = .MaxRows
                        .Col = COLOrderNo
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Order_No"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Order_Id"))

                        .Row = .MaxRows
                        .Col = COLItemCode
                        .Text = Trim(DS.Tables(0).Rows(i).Item("ItemCode"))

                        .Row = .MaxRows
                        .Col = COLAct_Unit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Act_UOMDesc"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Act_UOM"))

                        .Row = .MaxRows
                        ' Ordered quantity comes straight from the challan line and is shown
                        ' read-only.
                        .Col = COLOrderedQty
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Quantity"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        ' When sales quantity against a challan is allowed, the actual quantity is
                        ' an editable number cell prefilled with the balance, shown beside the
                        ' already billed quantity and a zero balance column. Otherwise the balance
                        ' quantity is static text.
                        If AllowSalesQtyAgainstDC = "Y" Then
                            .Row = .MaxRows
                            .Col = COLBalQty
                            .Text = "0.00"
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                            .Row = .MaxRows
                            .Col = COLAlreadyBilledQty
                            .Text = Trim(DS.Tables(0).Rows(i).Item("AlreadyBilledQty"))

                            .Row = .MaxRows
                            .Col = COLAct_Qty
                            .Text = Trim(DS.Tables(0).Rows(i).Item("BalQty"))
                            .CellType = CellTypeConstants.CellTypeNumber
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        Else

                            .Row = .MaxRows
                            .Col = COLAct_Qty
                            .Text = Trim(DS.Tables(0).Rows(i).Item("BalQty"))
                            .CellType = CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        End If

                        .Row = .MaxRows
                        .Col = COLAct_Rate
                        ' Rates use three decimals when ThreedigitsReqinSales is "Y". Only the
                        ' two-decimal case also turns the cell into a number type.
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Act_Rate")), "#0.000")
                        Else
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Act_Rate")), "#0.00")
                            .CellType = CellTypeConstants.CellTypeNumber
                        End If

                        .Row = .MaxRows
                        .Col = COLNetrate
                        If ThreedigitsReqinSales = "Y" Then
                            ' Net rate adds tax to the actual rate. For example, Act_Rate 200 with
                            ' Tax_percentage 18 gives 200 * 118 / 100 = 236.00.
                            .Text = Format((Val(DS.Tables(0).Rows(i).Item("Act_Rate")) * (100 + Val(DS.Tables(0).Rows(i).Item("Tax_percentage"))) / 100), "#0.000")
                        Else
                            .Text = Format((Val(DS.Tables(0).Rows(i).Item("Act_Rate")) * (100 + Val(DS.Tables(0).Rows(i).Item("Tax_percentage"))) / 100), "#0.00")
                            .CellType = CellTypeConstants.CellTypeNumber
                        End If
                        .Row = .MaxRows
                        .Col = COLDesc
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Product_Details_Description"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Product_Details_Id"))

                        .Row = .MaxRows
                        .Col = COLBrand
                        ' Brand and category are shown together, for example "Acme/Cables".
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Brand")) & "/" & Trim(DS.Tables(0).Rows(i).Item("Category_Description"))

                        .Row = .MaxRows
                        .Col = COLHSNCode
                        .Text = Trim(DS.Tables(0).Rows(i).Item("PHSNCode"))

                        .Row = .MaxRows
                        .Col = COLOtherDesc
                        .Text = Trim(DS.Tables(0).Rows(i).Item("OtherDesc"))

                        .Row = .MaxRows
                        .Col = COLSec_Unit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("UOM_Description"))
                        ' Secondary and primary unit cells keep the unit ids in their tags and the
                        ' descriptions as text.
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("UOM_Id"))

                        .Row = .MaxRows
                        .Col = COLPri_Unit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("PriUOM_Description"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("PriUOM_Id"))

                        ' Purchase rate is scaled by the exchange-rate text. When the actual unit
                        ' is the primary unit, the full Purchase_Rate is used; otherwise it is
                        ' divided by ConQty. With Purchase_Rate 120, ConQty 12 and exchange rate
                        ' 1, that gives 120 or 10. A blank exchange rate makes Val return 0, so
                        ' every purchase rate becomes 0.
                        If Val(DS.Tables(0).Rows(i).Item("Act_UOM")) = Val(DS.Tables(0).Rows(i).Item("PriUOM_Id")) Then
                            .Row = .MaxRows
                            .Col = COLAct_PurchaseRate
                            .Text = Val(DS.Tables(0).Rows(i).Item("Purchase_Rate")) * Val(txtExRate.Text)
                        Else
                            .Row = .MaxRows
                            .Col = COLAct_PurchaseRate
                            .Text = (Val(DS.Tables(0).Rows(i).Item("Purchase_Rate")) / Val(DS.Tables(0).Rows(i).Item("ConQty"))) * Val(txtExRate.Text)
                        End If

                        .Row = .MaxRows
                        .Col = COLPurRate
                        .Text = Val(DS.Tables(0).Rows(i).Item("Purchase_Rate")) * Val(txtExRate.Text)

                        .Row = .MaxRows
                        .Col = COLSec_PurchaseRate
                        ' The secondary purchase rate is always Purchase_Rate divided by ConQty.
                        ' Because Val returns Double, a ConQty of 0 gives Infinity or NaN rather
                        ' than an exception.
                        .Text = (Val(DS.Tables(0).Rows(i).Item("Purchase_Rate")) / Val(DS.Tables(0).Rows(i).Item("ConQty"))) * Val(txtExRate.Text)

                        .Row = .MaxRows
                        .Col = COLSec_Qty
                        .Text = Val(DS.Tables(0).Rows(i).Item("Quantity"))

                        ' The stock row is found by product id, and its SQty_On_Hand goes into the
                        ' secondary quantity cell's tag, not its text. A product with no stock row
                        ' leaves that tag unset.
                        Dim ProductIdLC As String = Val(DS.Tables(0).Rows(i).Item("Product_Details_Id"))
                        If DSSTock IsNot Nothing Then
                            If DSSTock.Tables.Count > 0 Then
                                If DSSTock.Tables(0).Rows.Count > 0 Then
                                    Dim dtRowsLC() As DataRow = DSSTock.Tables(0).Select("Product_Details_Id='" & ProductIdLC & "'")
                                    If dtRowsLC.Length <> 0 Then
                                        .Col = COLSec_Qty
                                        .CellTag = Val(dtRowsLC(0)("SQty_On_Hand"))
                                    End If
                                End If
                            End If
                        End If

                        ' The column is still COLSec_Qty on either path, so this makes the
                        ' secondary quantity read-only.
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        .Row = .MaxRows
                        .Col = COLPri_Qty
                        ' Primary quantity is Quantity / ConQty, for example 24 / 12 = 2.
                        .Text = Val(DS.Tables(0).Rows(i).Item("Quantity")) / Val(DS.Tables(0).Rows(i).Item("ConQty"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        If ThreedigitsReqinSales = "Y" Then
                            .Row = .MaxRows
                            .Col = COLSec_Rate
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Rate")), "#0.000")

                            .Row = .MaxRows
                            .Col = COLPri_Rate
                            ' Primary rate divides the rate the same way: Rate 60 with ConQty 12
                            ' gives 5.000.
                            .Text = Format((Val(DS.Tables(0).Rows(i).Item("Rate")) / Val(DS.Tables(0).Rows(i).Item("ConQty"))), "#0.000")
                        Else
                            .Row = .MaxRows
                            .Col = COLSec_Rate
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Rate")), "#0.00")
                            .CellType = CellTypeConstants.CellTypeNumber

                            .Row = .MaxRows
                            .Col = COLPri_Rate
                            .Text = Format((Val(DS.Tables(0).Rows(i).Item("Rate")) / Val(DS.Tables(0).Rows(i).Item("ConQty"))), "#0.00")
                            .CellType = CellTypeConstants.CellTypeNumber
                        End If

                        .Row = .MaxRows
                        .Col = COLMRP
                        ' When MrpFromProduct is "Y", the product master MRP is used. Otherwise
                        ' the MRP carried on the challan line is used.
                        If MrpFromProduct = "Y" Then
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("ProductMRP")), "#0.00")
                        Else
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("MRP_Rate")), "#0.00")
                        End If
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .Row = .MaxRows
                        .Col = COLCSTPer
                        .SetText(COLCSTPer, i + 1, Format(Val(0), Gen_Roundoff_Format))

                        '''' For GST Percentage
                        .Col = COLGSTPer
                        ' The total GST percentage is always written. The split into CGST/SGST or
                        ' IGST follows.
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)

                        Dim TaxValue5S As Integer = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                        .CellType = CellTypeConstants.CellTypeStaticText

                        ' The split applies to a customer that is neither SEZ nor Composition, has
                        ' no sales-ledger percentage, and has the Local option checked. If the
                        ' customer's state code matches the company's, CGST and SGST come from the
                        ' row; otherwise the whole percentage goes to IGST.
                        If Trim(txtRegType.Text) <> "SEZ" And Val(txtSalesLedgerPer.Text) = 0 And Trim(txtRegType.Text) <> "Composition" Then
                            If Me.RbtLocal.Checked = True Then
                                If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                                    .Col = COLCGSTPer
                                    .Text = Format(Val(DS.Tables(0).Rows(i).Item("CGSTPer")), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText

                                    .Col = COLSGSTPer
                                    .Text = Format(Val(DS.Tables(0).Rows(i).Item("SGSTPer")), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                Else
                                    .Col = COLIGSTPer
                                    .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText

                                End If
                            End If
                        End If

                        ' An SEZ customer with the IGST box ticked gets zero CGST and SGST and the
                        ' whole percentage as IGST, whatever the state.
                        If ChckboxIgstapplicable.Checked = True And Trim(txtRegType.Text) = "SEZ" Then
                            .Col = COLCGSTPer
                            .Text = 0
                            .CellType = CellTypeConstants.CellTypeStaticText

                            .Col = COLSGSTPer
                            .Text = 0
                            .CellType = CellTypeConstants.CellTypeStaticText

                            .Col = COLIGSTPer
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If

                        ' Uses the same conditions as the split above, plus a non-zero GST and
                        ' VatLedAuto "Y". The matching ledger from the XML file goes into the
                        ' description column, with its Customer_Id as the cell tag.
                        If Trim(txtRegType.Text) <> "SEZ" And Val(txtSalesLedgerPer.Text) = 0 And Trim(txtRegType.Text) <> "Composition" Then
                            If Me.RbtLocal.Checked = True Then
                                .Col = COLGSTPer
                                If Val(.Text) <> 0 Then
                                    If VatLedAuto = "Y" Then
                                        If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("CGSTPer")), Gen_Roundoff_Format)
                                            ' The percentage passes through Single before it is
                                            ' joined into the filter text, so 9 becomes "9" and
                                            ' 2.5 becomes "2.5". The filter compares TaxPer with
                                            ' that text.
                                            Dim CGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("CGSTPer")), Gen_Roundoff_Format))

                                            Dim drw1 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & CGSTP & "' AND TaxCat = 'CGST' ")

                                            If drw1.Length > 0 Then
                                                .Col = COLCGSTDesc
                                                .Text = Trim(drw1(0).Item("Customer_Name"))
                                                .CellTag = Val(drw1(0).Item("Customer_Id"))
                                            Else
                                                ' A missing ledger only shows a message. The row
                                                ' keeps its percentages and the loop carries on
                                                ' without setting that ledger.
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If

                                            .Col = COLSGSTPer
                                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("SGSTPer")), Gen_Roundoff_Format)
                                            Dim SGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("SGSTPer")), Gen_Roundoff_Format))

                                            Dim drw2 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & SGSTP & "' AND TaxCat = 'SGST' ")

                                            If drw2.Length > 0 Then
                                                .Col = COLSGSTDesc
                                                .Text = Trim(drw2(0).Item("Customer_Name"))
                                                .CellTag = Val(drw2(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        Else
                                            ' A row for another state looks up a single IGST
                                            ' ledger for the whole percentage.
                                            .Col = COLIGSTPer
                                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                                            Dim IGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format))
                                            Dim drw3 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & IGSTP & "' AND TaxCat = 'IGST' ")

                                            If drw3.Length > 0 Then
                                                .Col = COLIGSTDesc
                                                .Text = Trim(drw3(0).Item("Customer_Name"))
                                                .CellTag = Val(drw3(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                        End If

                        ' For SEZ customers, the IGST ledger is looked up only when the Local
                        ' option is also checked.
                        If ChckboxIgstapplicable.Checked = True And Trim(txtRegType.Text) = "SEZ" Then
                            If Me.RbtLocal.Checked = True Then

                                .Col = COLGSTPer
                                If Val(.Text) <> 0 Then
                                    If VatLedAuto = "Y" Then
                                        .Col = COLIGSTPer
                                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                                        Dim IGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format))
                                        Dim drw3 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & IGSTP & "' AND TaxCat = 'IGST' ")

                                        If drw3.Length > 0 Then
                                            .Col = COLIGSTDesc
                                            .Text = Trim(drw3(0).Item("Customer_Name"))
                                            .CellTag = Val(drw3(0).Item("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' The discount cell's tag stores the line's ConQty, so the conversion
                        ' factor stays with the row.
                        .Col = COLDiscountPer
                        .Text = Val(DS.Tables(0).Rows(i).Item("Discount"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("ConQty"))

                        .Row = .MaxRows
                        .Col = COLSerial
                        ' CheckBoxSerialNo "N" turns the serial cell into static text, so that
                        ' product offers no serial entry.
                        .CellTag = DS.Tables(0).Rows(i).Item("CheckBoxSerialNo")
                        If .CellTag = "N" Then
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If
                        ' Called once per loaded line with that line's product id.
                        Me.Get_Previous_InvoiceDtl(Val(DS.Tables(0).Rows(i).Item("Product_Details_Id")))

                        ' Overwritten on every line, so after the loop it holds the last line's
                        ' challan id.
                        DCRefId = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id"))
                        strDCVouRefStr = strDCVouRefStr & Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id")) & ","
                        ' B2 is cleared only after the loop, so while it is True these two fields
                        ' are set on every line. They end up with the last line's branch and
                        ' challan id.
                        If B2 Then
                            FstbranchDC = DS.Tables(0).Rows(i).Item("Branch_Id")
                            FstRowDCId = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id"))
                        End If
                        ' branchArrayDC collects branch ids across calls. Each call ends by
                        ' trimming its trailing comma and setting AvoidCammaDC, so the next call's
                        ' first append adds a separating comma. For example, "3" followed by
                        ' branch 5 becomes "3,5,".
                        If B2 Then
                            branchArrayDC = branchArrayDC & DS.Tables(0).Rows(i).Item("Branch_Id") & ","
                        Else
                            If AvoidCammaDC Then
                                branchArrayDC = branchArrayDC + "," & DS.Tables(0).Rows(i).Item("Branch_Id") & ","
                                AvoidCammaDC = False
                            Else
                                branchArrayDC = branchArrayDC & DS.Tables(0).Rows(i).Item("Branch_Id") & ","
                            End If
                        End If


                        ' Adding a row keeps a blank row at the bottom for the next line.
                        .MaxRows = .MaxRows + 1

                    Next
                    ' Totals are recalculated once, with the final row index.
                    GridCalculation(.MaxRows)
                Else
                    ' On this path, k starts at the active row and moves down one row per line.
                    Dim k As Integer = GridDetails.ActiveRow
                    For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                        .Row = k
                        .Row = k
                        .Col = COLCustDCNo
                        ' If the target row already holds a challan, RowsManipulate is called on
                        ' it before the new line is written.
                        If .CellTag <> "" Then
                            Call RowsManipulate(.Row, True)
                        End If
                        .Row = k
                        .Col = COLSno
                        .Text = CStr(1)

                        .Row = k
                        .Col = COLCustDCNo
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Delivery_Chellan_No"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id"))
                        ' As on the append path, the detail id is kept only in the third invoice
                        ' mode.
                        If ComboBoxInvoice.SelectedIndex = 2 Then
                            .Row = k
                            .Col = COLVouRef
                            .CellTag = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Detail_Id"))
                        End If
                        ''Cat
                        .Row = k
                        .Col = COLCategory
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Category_Description"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Category_Id"))

                        .Row = k
                        .Col = COLOtherDesc
                        .Text = Trim(DS.Tables(0).Rows(i).Item("OtherDesc"))

                        .Row = k
                        .Col = COLItemCode
                        ' ProductCodeRequired "Y" shows the product code instead of ItemCode. This
                        ' option is applied only on this path.
                        If ProductCodeRequired = "Y" Then
                            .Text = Trim(DS.Tables(0).Rows(i).Item("Product_Details_Code"))
                        Else
                            .Text = Trim(DS.Tables(0).Rows(i).Item("ItemCode"))
                        End If

                        .Row = k
                        .Col = COLDesc
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Product_Details_Description"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Product_Details_Id"))

                        .Row = k
                        .Col = COLSec_Unit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("UOM_Description"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("UOM_Id"))

                        .Row = k
                        .Col = COLAct_Unit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Act_UOMDesc"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("Act_UOM"))

                        If Val(DS.Tables(0).Rows(i).Item("Act_UOM")) = Val(DS.Tables(0).Rows(i).Item("PriUOM_Id")) Then
                            .Row = k
                            .Col = COLAct_PurchaseRate
                            .Text = (Val(DS.Tables(0).Rows(i).Item("Purchase_Rate")) / Val(DS.Tables(0).Rows(i).Item("ConQty"))) * Val(txtExRate.Text)
                        Else
                            .Row = k
                            .Col = COLAct_PurchaseRate
                            .Text = Val(DS.Tables(0).Rows(i).Item("Purchase_Rate")) * Val(txtExRate.Text)

                        End If
                        If AllowSalesQtyAgainstDC = "Y" Then
                            .Row = k
                            .Col = COLBalQty
                            .Text = "0.00"
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                            .Row = k
                            .Col = COLAlreadyBilledQty
                            .Text = Trim(DS.Tables(0).Rows(i).Item("AlreadyBilledQty"))

                            .Row = k
                            .Col = COLAct_Qty
                            .Text = Trim(DS.Tables(0).Rows(i).Item("BalQty"))
                            .CellType = CellTypeConstants.CellTypeNumber
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        Else

                            .Row = k
                            .Col = COLAct_Qty
                            .Text = Trim(DS.Tables(0).Rows(i).Item("BalQty"))
                            .CellType = CellTypeConstants.CellTypeStaticText
                            .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        End If

                        .Row = k
                        .Col = COLAct_Rate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Act_Rate")), "#0.000")
                        Else
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Act_Rate")), "#0.00") '''2 digits is fixed here
                            .CellType = CellTypeConstants.CellTypeNumber
                        End If

                        .Row = k
                        .Col = COLNetrate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format((Val(DS.Tables(0).Rows(i).Item("Act_Rate")) * (100 + Val(DS.Tables(0).Rows(i).Item("Tax_Percentage"))) / 100), "#0.000")
                        Else
                            .Text = Format((Val(DS.Tables(0).Rows(i).Item("Act_Rate")) * (100 + Val(DS.Tables(0).Rows(i).Item("Tax_Percentage"))) / 100), "#0.00") '''2 digits is fixed here
                            .CellType = CellTypeConstants.CellTypeNumber
                        End If

                        .Row = k
                        .Col = COLPurRate
                        .Text = Val(DS.Tables(0).Rows(i).Item("Purchase_Rate")) / Val(txtExRate.Text)

                        .Row = k
                        .Col = COLOrderedQty
                        .Text = Trim(DS.Tables(0).Rows(i).Item("Quantity"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        .Row = k
                        .Col = COLSec_Qty
                        .Text = Val(DS.Tables(0).Rows(i).Item("Quantity"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        .Row = k
                        .Col = COLPri_Qty
                        .Text = Val(DS.Tables(0).Rows(i).Item("Quantity")) / Val(DS.Tables(0).Rows(i).Item("ConQty"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                        .Row = k
                        .Col = COLSec_Rate
                        If ThreedigitsReqinSales = "Y" Then
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Rate")), "#0.000")
                        Else
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Rate")), "#0.00")
                            .CellType = CellTypeConstants.CellTypeNumber
                        End If

                        .Row = k
                        .Col = COLMRP
                        ' This path always uses the challan line's MRP_Rate.
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("MRP_Rate")), "#0.00")
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                        .Row = k
                        .Col = COLCSTPer
                        .SetText(COLCSTPer, i + 1, Format(Val(0), Gen_Roundoff_Format))

                        ''' For GST Percentage and value

                        .Row = k
                        ' COLCGSTPer first gets the full percentage. The blocks below replace it
                        ' only in the same-state and SEZ cases.
                        .Col = COLCGSTPer
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                        .Row = k
                        .Col = COLGSTPer
                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                        Dim TaxValue4S As Integer = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .Row = k
                        .Col = COLPri_Unit
                        .Text = Trim(DS.Tables(0).Rows(i).Item("PriUOM_Description"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("PriUOM_Id"))
                        If Trim(txtRegType.Text) <> "SEZ" And Val(txtSalesLedgerPer.Text) = 0 And Trim(txtRegType.Text) <> "Composition" Then
                            If Me.RbtLocal.Checked = True Then
                                If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                                    .Col = COLCGSTPer
                                    .Text = Format(Val(DS.Tables(0).Rows(i).Item("CGSTPer")), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText

                                    .Col = COLSGSTPer
                                    .Text = Format(Val(DS.Tables(0).Rows(i).Item("SGSTPer")), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText
                                Else
                                    .Col = COLIGSTPer
                                    .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                                    .CellType = CellTypeConstants.CellTypeStaticText

                                End If
                            End If
                        End If

                        If ChckboxIgstapplicable.Checked = True And Trim(txtRegType.Text) = "SEZ" Then
                            .Col = COLCGSTPer
                            .Text = 0
                            .CellType = CellTypeConstants.CellTypeStaticText

                            .Col = COLSGSTPer
                            .Text = 0
                            .CellType = CellTypeConstants.CellTypeStaticText

                            .Col = COLIGSTPer
                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If

                        ' Ledger lookup for row k follows the same rules as on the append path.
                        If Trim(txtRegType.Text) <> "SEZ" And Val(txtSalesLedgerPer.Text) = 0 And Trim(txtRegType.Text) <> "Composition" Then
                            If Me.RbtLocal.Checked = True Then
                                .Col = COLGSTPer
                                If Val(.Text) <> 0 Then
                                    If VatLedAuto = "Y" Then
                                        If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("CGSTPer")), Gen_Roundoff_Format)
                                            Dim CGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("CGSTPer")), Gen_Roundoff_Format))

                                            Dim drw1 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & CGSTP & "' AND TaxCat = 'CGST' ")

                                            If drw1.Length > 0 Then
                                                .Col = COLCGSTDesc
                                                .Text = Trim(drw1(0).Item("Customer_Name"))
                                                .CellTag = Val(drw1(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If

                                            .Col = COLSGSTPer
                                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("SGSTPer")), Gen_Roundoff_Format)
                                            Dim SGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("SGSTPer")), Gen_Roundoff_Format))

                                            Dim drw2 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & SGSTP & "' AND TaxCat = 'SGST' ")

                                            If drw2.Length > 0 Then
                                                .Col = COLSGSTDesc
                                                .Text = Trim(drw2(0).Item("Customer_Name"))
                                                .CellTag = Val(drw2(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        Else
                                            .Col = COLIGSTPer
                                            .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                                            Dim IGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format))

                                            Dim drw3 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & IGSTP & "' AND TaxCat = 'IGST' ")

                                            If drw3.Length > 0 Then
                                                .Col = COLIGSTDesc
                                                .Text = Trim(drw3(0).Item("Customer_Name"))
                                                .CellTag = Val(drw3(0).Item("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' SEZ ledger lookup for row k, again only when the Local option is
                        ' checked.
                        If ChckboxIgstapplicable.Checked = True And Trim(txtRegType.Text) = "SEZ" Then
                            If Me.RbtLocal.Checked = True Then

                                .Col = COLGSTPer
                                If Val(.Text) <> 0 Then
                                    If VatLedAuto = "Y" Then
                                        .Col = COLIGSTPer
                                        .Text = Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format)
                                        Dim IGSTP As Single = CSng(Format(Val(DS.Tables(0).Rows(i).Item("Tax_Percentage")), Gen_Roundoff_Format))

                                        Dim drw3 As DataRow() = DSTaxLEdger.Tables(0).Select(" TaxPer ='" & IGSTP & "' AND TaxCat = 'IGST' ")

                                        If drw3.Length > 0 Then
                                            .Col = COLIGSTDesc
                                            .Text = Trim(drw3(0).Item("Customer_Name"))
                                            .CellTag = Val(drw3(0).Item("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        .Row = k
                        .Col = COLDiscountPer
                        .Text = Val(DS.Tables(0).Rows(i).Item("Discount"))
                        .CellTag = Val(DS.Tables(0).Rows(i).Item("ConQty"))
                        'Serial
                        .Row = k
                        .Col = COLSerial
                        .CellTag = DS.Tables(0).Rows(i).Item("CheckBoxSerialNo")
                        If .CellTag = "N" Then
                            .CellType = CellTypeConstants.CellTypeStaticText
                        End If
                        Me.Get_Previous_InvoiceDtl(Val(DS.Tables(0).Rows(i).Item("Product_Details_Id")))
                        DCRefId = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id"))
                        strDCVouRefStr = strDCVouRefStr & Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id")) & ","
                        If B2 Then
                            FstbranchDC = DS.Tables(0).Rows(i).Item("Branch_Id")
                            FstRowDCId = Val(DS.Tables(0).Rows(i).Item("Delivery_Chellan_Id"))
                        End If
                        If B2 Then
                            branchArrayDC = branchArrayDC & DS.Tables(0).Rows(i).Item("Branch_Id") & ","
                        Else
                            If AvoidCammaDC Then
                                branchArrayDC = branchArrayDC + "," & DS.Tables(0).Rows(i).Item("Branch_Id") & ","
                                AvoidCammaDC = False
                            Else
                                branchArrayDC = branchArrayDC & DS.Tables(0).Rows(i).Item("Branch_Id") & ","
                            End If
                        End If
                        ' Unlike the append path, totals are recalculated for each row written.
                        Call GridCalculation(k)
                        k = k + 1
                    Next
                End If

                ' Header details are fetched only for the last loaded challan.
                Call GetDCRefDetails(DCRefId)
                ' Clearing B2 stops later calls from resetting the first branch and challan id.
                ' AvoidCammaDC makes the next call's first branch append start with a comma.
                B2 = False
                AvoidCammaDC = True
                Dim S As String = ""
                ' Drops the trailing comma, then removes duplicates, so "3,3,5," leaves the
                ' distinct branches 3 and 5. S holds that distinct list for the comparison below.
                branchArrayDC = Microsoft.VisualBasic.Left(branchArrayDC, branchArrayDC.Length - 1)
                Dim branchArray6() As String = branchArrayDC.Split(",")
                Dim HashSet6 As HashSet(Of String) = New HashSet(Of String)(branchArray6)
                Dim ResultSborig6 As String = String.Join(",", HashSet6)
                Dim FstbranchDCS() As String = FstbranchDC.Split(",")
                Dim SF As Integer = FstbranchDCS.Length
                S = ResultSborig6
                Dim Sborig() As String = ResultSborig6.Split(",")
                Dim SO As Integer = Sborig.Length
                ' Challan ids get the same treatment: "12,12,14," becomes the distinct ids 12 and
                ' 14 for the IN list of the branch query.
                strDCVouRefStr = Microsoft.VisualBasic.Left(strDCVouRefStr, strDCVouRefStr.Length - 1)
                Dim Str31() As String = strDCVouRefStr.Split(",")
                Dim HashSet5 As HashSet(Of String) = New HashSet(Of String)(Str31)
                Dim ResultSborig2SB41 As String = String.Join(",", HashSet5)

                ' The header is filled only when the distinct branch list equals the first branch
                ' exactly, meaning every loaded challan shares it. "3" against "3" matches; "3,5"
                ' does not.
                If FstbranchDC = S Then
                    ' Reads branch, PO and contact fields for every loaded challan. DISTINCT
                    ' merges challans whose values are identical.
                    Dim DSBr As DataSet = ExecuateQuery("select  Distinct DC.Branch_Id,isnull(TBM.Branch_Name,'') as Branch_Name,DC_PO_NO,DC_PO_Date, 
                                           ISNULL(Department,'') AS DEPARTMENT_Description,ISNULL(Contact_Person,'') AS Contact_Person,ISNULL(Phone,'') AS Contact_Phone,isnull(CPerson,'')as CPerson,isnull(CContactNo,'')as CContactNo
                                           from ELMEVEX_Delivery_Chellan_Header  as DC left Outer join ELMEVEX_BRANCH_MST AS TBM ON (TBM.Branch_Id=DC.Branch_Id) 
                                           where 1=1 And DC.Delivery_Chellan_Id in ( " & ResultSborig2SB41 & ")")

                    ' If no DataSet comes back, the header fields are left as they were.
                    If DSBr Is Nothing Then Exit Sub
                    If DSBr.Tables.Count = 0 Then
                    Else
                        ' One distinct row means the loaded challans agree on branch, PO,
                        ' department and contacts.
                        If DSBr.Tables(0).Rows.Count = 1 Then
                            ' When the first recorded challan is also the last one loaded, the
                            ' header gets that row's PO number, PO date, department, CPerson and
                            ' CContactNo. Otherwise the branch is set with Contact_Person and
                            ' Contact_Phone, and the PO fields are cleared.
                            If FstRowDCId = DCRefId Then
                                TextBoxBranch.Text = DSBr.Tables(0).Rows(0).Item("Branch_Name")
                                TextBoxBranch.Tag = DSBr.Tables(0).Rows(0).Item("Branch_Id")
                                txtContactPerson.Text = DSBr.Tables(0).Rows(0).Item("CPerson")
                                txtContactNo.Text = DSBr.Tables(0).Rows(0).Item("CContactNo")
                                Me.txtOrderNo.Text = DSBr.Tables(0).Rows(0).Item("DC_PO_NO")
                                Me.DateTimePickerRefDate.Text = DSBr.Tables(0).Rows(0).Item("DC_PO_Date")
                                TextBoxDepart.Text = DSBr.Tables(0).Rows(0).Item("DEPARTMENT_Description")
                            Else
                                TextBoxBranch.Text = DSBr.Tables(0).Rows(0).Item("Branch_Name")
                                TextBoxBranch.Tag = DSBr.Tables(0).Rows(0).Item("Branch_Id")
                                txtContactPerson.Text = DSBr.Tables(0).Rows(0).Item("Contact_Person")
                                txtContactNo.Text = DSBr.Tables(0).Rows(0).Item("Contact_Phone")
                                txtOrderNo.Text = ""
                                DateTimePickerRefDate.Text = ""
                                TextBoxDepart.Text = ""
                            End If
                        Else
                            ' With several distinct rows, the first row's branch and contacts are
                            ' used and the PO and department fields are cleared.
                            TextBoxBranch.Text = DSBr.Tables(0).Rows(0).Item("Branch_Name")
                            TextBoxBranch.Tag = DSBr.Tables(0).Rows(0).Item("Branch_Id")
                            txtContactPerson.Text = DSBr.Tables(0).Rows(0).Item("Contact_Person")
                            txtContactNo.Text = DSBr.Tables(0).Rows(0).Item("Contact_Phone")
                            txtOrderNo.Text = ""
                            DateTimePickerRefDate.Text = ""
                            TextBoxDepart.Text = ""
                        End If
                    End If
                Else
                    ' When the challans come from different branches, every header field is
                    ' cleared.
                    TextBoxBranch.Text = ""
                    TextBoxBranch.Tag = ""
                    txtOrderNo.Text = ""
                    DateTimePickerRefDate.Text = ""
                    txtContactPerson.Text = ""
                    txtContactNo.Text = ""
                    TextBoxDepart.Text = ""
                End If
            End With

        Catch ex As Exception

        End Try

    End Sub

End Class
End Namespace
