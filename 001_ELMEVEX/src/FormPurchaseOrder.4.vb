' Runs a purchase-order entry screen: ledger-search helpers fill the tax cells of the line grid,
' GridCalculation and GridCalculationRows turn ticked lines into line amounts and footer totals,
' and Save packs the header and ticked lines into two DataTables and sends them to the WovenServ
' POSave call. The order id travels between steps in TextboxPoNo.Tag, which Save fills from the
' POId field and which DispPO, Crystal_Print and Delete all read. After a successful save, DispPO
' reloads the stored order, an optional print follows, and Init resets the screen. Optype ("New",
' "Edit" or empty after Init) is set by the toolbar handler and decides whether the round-off is
' recomputed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up a VAT tax ledger for the active row at that row's CGST percentage, in the current
    ''' company only, and only input-type ledgers when VatSepReq is "Y". If the search is cancelled
    ''' (Ret False), the cell is left as it was. Any error is shown in a message box and not raised.
    ''' </summary>
    Private Sub VAT_Help()
        Dim Cond As String = ""
        Dim ELMEVEXSearch As New clsGblSearch
        Dim Cust As New clsGblSearch.ELMEVEX_CustomerType
        Dim UserList As String = ""
        Try
            With GridDetails
                .Row = .ActiveRow
                .Col = COLCGSTPer
                ' The spread grid works on a current cell: .Row and .Col pick the cell that .Text,
                ' .Value and .CellTag then read or write, so every read is preceded by
                ' positioning. Val turns "18.00" into 18 and a blank cell into 0 before the number
                ' is placed in the condition.
                Cond = " And tc.TaxPer='" & Val(.Text) & "'"
                Cond = Cond & " and (tc.Company_Id =" & Val(gblCompId) & ") "
                If VatSepReq = "Y" Then
                    Cond &= " and tc.TaxType= 'Input'"
                End If

                Cond &= " and tc.TaxCat='VAT'"
                .Row = .ActiveRow
                .Col = COLCGSTLedger
                ' The ledger text already in the cell is passed as the starting search text.
                Cust = ELMEVEXSearch.ELMEVEX_CustomerHelp(Trim(.Text), Cond, "")
                If Cust.Ret = True Then
                    .Row = .ActiveRow
                    .Col = COLCGSTLedger
                    .Text = Trim(Cust.Customer_Name)
                    ' The ledger id goes into the cell's CellTag. Save stores it as TaxId, and
                    ' GridCalculation taxes the line only while it is non-zero.
                    .CellTag = Val(Cust.Customer_Id)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up an Excise ledger for the active row. On a pick, it writes the ledger name and id
    ''' and then overwrites the row's excise percentage with the ledger's own TaxPer, so the
    ''' percentage and the ledger stay matched.
    ''' </summary>
    Private Sub Excise_Help()
        Dim Cond As String = ""
        Dim ELMEVEXSearch As New clsGblSearch
        Dim Cust As New clsGblSearch.ELMEVEX_CustomerType
        Dim UserList As String = ""
        Try
            With GridDetails
                ' Unlike VAT_Help, the condition holds no percentage clause; the percentage is
                ' passed as the first search argument instead.
                Cond = Cond & " and (tc.Company_Id =" & Val(gblCompId) & ") "
                Cond &= " and tc.TaxCat in ('Excise')"
                .Row = .ActiveRow
                .Col = COLExcisePer
                ' A zero or blank percentage passes an empty search text rather than "0".
                If Not (Val(.Text) = 0) Then
                    Cust = ELMEVEXSearch.ELMEVEX_CustomerHelp_Cess(Val(.Text), Cond, "")
                Else
                    Cust = ELMEVEXSearch.ELMEVEX_CustomerHelp_Cess("", Cond, "")
                End If
                If Cust.Ret = True Then
                    .Row = .ActiveRow
                    .Col = COLExciseLedger
                    .Text = Trim(Cust.Customer_Name)
                    .CellTag = Val(Cust.Customer_Id)
                    .Row = .ActiveRow
                    .Col = COLExcisePer
                    .Text = Trim(Cust.TaxPer)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as VAT_Help, but the caller gives the row, the percentage and ledger columns,
    ''' and the tax category. It positions on rowNo, not the active row, so the caller must pass a
    ''' row that exists in the grid.
    ''' </summary>
    Private Sub VAT_Help_new(rowNo As Long, Percol As Long, Ledgercol As Long, TaxCat As String)
        Dim Cond As String = ""
        Dim ELMEVEXSearch As New clsGblSearch
        Dim Cust As New clsGblSearch.ELMEVEX_CustomerType
        Dim UserList As String = ""
        Try
            With GridDetails
                .Row = rowNo
                .Col = Percol
                Cond = " And tc.TaxPer='" & Val(.Text) & "'"
                Cond = Cond & " and (tc.Company_Id =" & Val(gblCompId) & ") "
                If VatSepReq = "Y" Then
                    Cond &= " and tc.TaxType= 'Input'"
                End If
                ' TaxCat goes between quotes as given, so callers pass a bare category name such
                ' as the 'VAT' that VAT_Help uses.
                Cond = Cond & " and tc.TaxCat='" & TaxCat & "'"
                .Row = rowNo
                .Col = Ledgercol
                Cust = ELMEVEXSearch.ELMEVEX_CustomerHelp(Trim(.Text), Cond, "")
                If Cust.Ret = True Then
                    .Row = rowNo
                    .Col = Ledgercol
                    .Text = Trim(Cust.Customer_Name)
                    .CellTag = Val(Cust.Customer_Id)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' The checks run in a fixed order: supplier, then grid lines, then the user's confirmation.
    ''' Any failure exits before anything is built or sent.
    ''' </summary>
    Private Function Save()
        Dim RetVal As String
        If Not Validate_ToSave() Then Exit Function
        If Not (GridValidation()) Then Exit Function

        If VB.MsgBox("Do You Want to Save ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Function

        ' Recalculates every line and the footer first, so the header totals read from the text
        ' boxes below match the grid being saved.
        GridCalculation(1)
        ' slNo walks the grid rows; nCtrl counts the ticked lines copied into the detail table.
        Dim RetStr As String, dsPO As New DataSet, dtHead As DataTable, dtDetail As DataTable, dtRowHead As DataRow, slNo As Long, dtRowDetail() As DataRow, nCtrl As Long

        slNo = 0
        nCtrl = 0

        Dim xmlString As String
        Dim xmlDocument As New System.Xml.XmlDocument()
        Dim WovClient As New WovenServ.WovenService

        Me.Cursor = Cursors.WaitCursor

        ' The dataset built here is all that POSave receives. A header column that is added but
        ' never assigned below goes as null.
        dtHead = New DataTable("ELMEVEX_PO_Header")
        With dtHead
            .Columns.Add("PO_Id", Type.GetType("System.Int32"))
            .Columns.Add("PO_No", Type.GetType("System.Int32"))
            .Columns.Add("PO_Date", Type.GetType("System.String"))
            .Columns.Add("Company_Id", Type.GetType("System.Int32"))
            .Columns.Add("Supplier_Id", Type.GetType("System.Int32"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Total_Amount", Type.GetType("System.Double"))
            .Columns.Add("Discount_Amount", Type.GetType("System.Double"))
            .Columns.Add("VAT_Amount", Type.GetType("System.Double"))
            .Columns.Add("CST_Amount", Type.GetType("System.Double"))
            .Columns.Add("Net_Amount", Type.GetType("System.Double"))
            .Columns.Add("Branch_Id", Type.GetType("System.String"))
            .Columns.Add("Created_by", Type.GetType("System.Int32"))
            .Columns.Add("Created_on", Type.GetType("System.String"))
            .Columns.Add("Modified_by", Type.GetType("System.Int32"))
            .Columns.Add("Modified_on", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("CurrencyId", Type.GetType("System.Int32"))
            .Columns.Add("AmountinAED", Type.GetType("System.Double"))
            .Columns.Add("Remarks2", Type.GetType("System.String"))
            .Columns.Add("Remarks3", Type.GetType("System.String"))
            .Columns.Add("PaymentTerms", Type.GetType("System.String"))
            .Columns.Add("Remarks4", Type.GetType("System.String"))
            .Columns.Add("DeliveryDate", Type.GetType("System.String"))
            .Columns.Add("ShipTo", Type.GetType("System.Int64"))
            .Columns.Add("POType", Type.GetType("System.String"))
            .Columns.Add("ExciseAmt", Type.GetType("System.Double"))
            .Columns.Add("StateId", Type.GetType("System.Int32"))
            .Columns.Add("PlaceofSupply", Type.GetType("System.String"))
            .Columns.Add("StateCode", Type.GetType("System.String"))
            .Columns.Add("SGSTAmt", Type.GetType("System.Double"))
            .Columns.Add("IGSTAmt", Type.GetType("System.Double"))
            .Columns.Add("RoundOff", Type.GetType("System.String"))
            .Columns.Add("RoundOffAmt", Type.GetType("System.Double"))
            .Columns.Add("Round_off_status", Type.GetType("System.String"))
            .Columns.Add("APPROVED", Type.GetType("System.String"))
            .Columns.Add("ApprovedDate", Type.GetType("System.String"))
            .Columns.Add("ApprovedBy", Type.GetType("System.Int32"))
            .Columns.Add("Fiscal_Year", Type.GetType("System.String"))
        End With
        dtRowHead = dtHead.NewRow

        ' Save fills the Tag from POId before reading it. The stored PO_Id is therefore 0 after
        ' Init (a new order), or the id chosen through Search.
        TextboxPoNo.Tag = POId
        dtRowHead("PO_Id") = Val(TextboxPoNo.Tag)
        ' Init clears the number box, so a new order sends Val("") = 0 here.
        dtRowHead("PO_No") = Val(TextboxPoNo.Text)
        ' Dates go in as strings from DtToYMD; the unapproved case below writes "19000101" in the
        ' same form.
        dtRowHead("PO_Date") = DtToYMD(DateTimePickerPoDate.Value)
        dtRowHead("DeliveryDate") = DtToYMD(DTPDelivery.Value)
        dtRowHead("Company_Id") = Val(gblCompDet.CompanyId)
        dtRowHead("Supplier_Id") = Val(TextBoxSupplierCode.Tag)
        dtRowHead("Remarks") = Trim(TextBoxRemark.Text)
        dtRowHead("Remarks2") = Trim(txtRemarks2.Text)
        dtRowHead("Remarks3") = Trim(txtRemarks3.Text)
        dtRowHead("Remarks4") = Trim(txtRemarks4.Text)
        dtRowHead("Total_Amount") = Val(TextBoxTotalAmount.Text)
        dtRowHead("Discount_Amount") = Val(TextBoxDiscount.Text)
        ' The VAT_Amount column carries the CGST total.
        dtRowHead("VAT_Amount") = Val(txtCGSTAmt.Text)
        dtRowHead("CST_Amount") = Val(TextBoxCstAmount.Text)
        dtRowHead("Net_Amount") = Val(TextBoxNetAmount.Text)
        dtRowHead("CurrencyId") = Val(txtCurrency.Tag)
        dtRowHead("Branch_Id") = Val(gblBranchId)
        dtRowHead("PaymentTerms") = Trim(cbPaymentTerms.Text)
        ' Creator, modifier and both dates are set to the current user and today on every save,
        ' edits included.
        dtRowHead("Created_By") = gblUserId
        dtRowHead("Created_on") = DtToYMD(Today)
        dtRowHead("Modified_by") = gblUserId
        dtRowHead("Modified_on") = DtToYMD(Today)
        dtRowHead("AmountinAED") = Val(txtAmountAED.Text)
        dtRowHead("ShipTo") = Val(txtShipTo.Tag)
        ' Any state other than Import checked is sent as Local.
        If RbtImport.Checked = True Then
            dtRowHead("POType") = "Import"
        Else
            dtRowHead("POType") = "Local"
        End If
        dtRowHead("ExciseAmt") = Val(txtExcise.Text)
        dtRowHead("OpType") = Trim(Optype)
        dtRowHead("StateId") = Val(CmbState.SelectedValue)
        dtRowHead("PlaceofSupply") = Trim(CmbState.Text)
        dtRowHead("StateCode") = Trim(txtStateCode.Text)
        dtRowHead("SGSTAmt") = Val(txtSGSTAmt.Text)
        dtRowHead("IGSTAmt") = Val(txtIGSTAmt.Text)
        dtRowHead("RoundOff") = Trim(CmbRoundoff.Text)
        dtRowHead("RoundOffAmt") = Val(txtRoundAmt.Text)
        dtRowHead("Round_off_status") = Trim(VB.IIf(CheckBoxRoundoff.Checked = True, "Y", "N"))

        ' Without approval, a fixed date and approver 0 are written instead of nulls.
        If ChckApproval.Checked = True Then
            dtRowHead("APPROVED") = "Y"
            dtRowHead("ApprovedDate") = DtToYMD(ApprovedDate.Value)
            dtRowHead("ApprovedBy") = gblUserId
        Else
            dtRowHead("APPROVED") = "N"
            dtRowHead("ApprovedDate") = "19000101"
            dtRowHead("ApprovedBy") = 0
        End If

        dtRowHead("Fiscal_Year") = gblFiscalYear

        dtHead.Rows.Add(dtRowHead)

        dsPO.Tables.Add(dtHead)

        dtDetail = New DataTable("ELMEVEX_PO_Detail")

        With dtDetail
            .Columns.Add("PO_Id", Type.GetType("System.Int32"))
            .Columns.Add("Product_Details_Id", Type.GetType("System.Int32"))
            .Columns.Add("UOM_Id", Type.GetType("System.Double"))
            .Columns.Add("Order_Quantity", Type.GetType("System.Double"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("CST_Percentage", Type.GetType("System.Double"))
            .Columns.Add("TaxId", Type.GetType("System.Int32"))
            .Columns.Add("VAT_Percentage", Type.GetType("System.Double"))
            .Columns.Add("Discount_Percentage", Type.GetType("System.Double"))
            .Columns.Add("RateinAED", Type.GetType("System.Double"))
            .Columns.Add("UOMtype", Type.GetType("System.String"))
            .Columns.Add("DiscAmt", Type.GetType("System.Double"))
            .Columns.Add("ExcisePer", Type.GetType("System.Double"))
            .Columns.Add("OpType", Type.GetType("System.String"))
            .Columns.Add("ExciseId", Type.GetType("System.Int32"))
            .Columns.Add("OtherDesc", Type.GetType("System.String"))
            .Columns.Add("GSTPer", Type.GetType("System.Double"))
            .Columns.Add("SGSTId", Type.GetType("System.Int32"))
            .Columns.Add("SGSTPer", Type.GetType("System.Double"))
            .Columns.Add("IGSTId", Type.GetType("System.Int32"))
            .Columns.Add("IGSTPer", Type.GetType("System.Double"))
        End With
        With GridDetails
            ' Only rows whose selection cell is non-zero are sent; unticked rows are dropped.
            ' Every detail row takes PO_Id from the same Tag as the header, so it is 0 for a new
            ' order.
            For slNo = 1 To .MaxRows

                .Row = slNo
                .Col = COLSel
                If Not (Val(.Value) = 0) Then
                    ' The dtRowHead variable is reused for each new detail row. The header row was
                    ' already added to dtHead, so reassigning the variable leaves it unchanged.
                    dtRowHead = dtDetail.NewRow
                    nCtrl = nCtrl + 1
                    .Row = slNo
                    dtRowHead("PO_Id") = Val(TextboxPoNo.Tag)
                    .Col = COLProduct
                    dtRowHead("Product_Details_Id") = Val(.CellTag)
                    .Col = COLUnit
                    dtRowHead("UOM_Id") = Val(.CellTag)
                    .Col = COLQuantity
                    dtRowHead("Order_Quantity") = Val(.Text)
                    .Col = COLRate
                    dtRowHead("Rate") = Val(.Text)
                    .Col = COLCSTPer
                    dtRowHead("CST_Percentage") = Val(.Text)
                    .Col = COLDiscountPer
                    dtRowHead("Discount_Percentage") = Val(.Text)
                    .Col = COLRateInAED
                    dtRowHead("RateinAED") = Trim(.Text)
                    .Col = COLItemCode
                    ' UOMtype comes from the item-code cell's tag, where DispPO puts it.
                    dtRowHead("UOMtype") = Trim(.CellTag)

                    ' For an SEZ or Composition registration, all six GST fields are zero.
                    ' Otherwise they are filled only for a Local order with VatLedAuto "Y": CGST
                    ' and SGST when the company and supplier state codes match, IGST alone when
                    ' they differ. For an Import order, or when VatLedAuto is not "Y", none of the
                    ' six is assigned and they stay null.
                    If Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition" Then
                        If RbtLocal.Checked = True Then
                            If VatLedAuto = "Y" Then
                                If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                                    .Col = COLCGSTPer
                                    dtRowHead("Vat_Percentage") = Val(.Text)
                                    .Col = COLCGSTLedger
                                    dtRowHead("TaxId") = Val(.CellTag)
                                    .Col = COLSGSTPer
                                    dtRowHead("SGSTPer") = Val(.Text)
                                    .Col = COLSGSTLedger
                                    dtRowHead("SGSTId") = Val(.CellTag)
                                    .Col = COLIGSTPer
                                    dtRowHead("IGSTPer") = Val(0)
                                    .Col = COLIGSTLedger
                                    dtRowHead("IGSTId") = Val(0)
                                Else
                                    .Col = COLCGSTPer
                                    dtRowHead("Vat_Percentage") = Val(0)
                                    .Col = COLCGSTLedger
                                    dtRowHead("TaxId") = Val(0)
                                    .Col = COLSGSTPer
                                    dtRowHead("SGSTPer") = Val(0)
                                    .Col = COLSGSTLedger
                                    dtRowHead("SGSTId") = Val(0)
                                    .Col = COLIGSTPer
                                    dtRowHead("IGSTPer") = Val(.Text)
                                    .Col = COLIGSTLedger
                                    dtRowHead("IGSTId") = Val(.CellTag)
                                End If
                            End If
                        End If
                    Else
                        .Col = COLCGSTPer
                        dtRowHead("Vat_Percentage") = Val(0)
                        .Col = COLCGSTLedger
                        dtRowHead("TaxId") = Val(0)
                        .Col = COLSGSTPer
                        dtRowHead("SGSTPer") = Val(0)
                        .Col = COLSGSTLedger
                        dtRowHead("SGSTId") = Val(0)
                        .Col = COLIGSTPer
                        dtRowHead("IGSTPer") = Val(0)
                        .Col = COLIGSTLedger
                        dtRowHead("IGSTId") = Val(0)
                    End If

                    ' Description, discount amount, excise percentage and ledger, and GST
                    ' percentage are stored for every ticked line, whichever tax branch ran above.
                    .Col = COLOtherDesc
                    dtRowHead("OtherDesc") = Trim(.Text)

                    .Col = COLDiscAmt
                    dtRowHead("DiscAmt") = Val(.Text)
                    .Col = COLExcisePer
                    dtRowHead("ExcisePer") = Val(.Text)
                    .Col = COLExciseLedger
                    dtRowHead("ExciseId") = Val(.CellTag)
                    .Col = COLGSTPer
                    dtRowHead("GSTPer") = Val(.Text)
                    dtRowHead("OpType") = Trim(Optype)
                    dtDetail.Rows.Add(dtRowHead)
                End If
            Next slNo
        End With
        dsPO.Tables.Add(dtDetail)

        WovClient.Dispose()
        WovClient = New WovenServ.WovenService
        Try
            ' POSave gets the dataset as XML. On an exception, the cursor is restored, the client
            ' disposed and the message shown, and the form is left as it was.
            RetVal = WovClient.POSave(GetXMLDoc(dsPO))
        Catch ex As Exception
            Me.Cursor = Cursors.[Default]
            WovClient.Dispose()
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

        WovClient.Dispose()
        Me.Cursor = Cursors.Default

        ' The reply is read as a number. A non-zero value is taken as the saved order's id;
        ' anything Val reads as 0 is shown as the error text.
        If Not (Val(RetVal) = 0) Then
            ' Only a new order needs the returned id. An edited order's Tag already holds its id.
            If Optype = "New" Then
                TextboxPoNo.Tag = Val(RetVal)
            End If
            Me.Cursor = Cursors.Default
            ' Reloads the order from the database, so the screen shows what was stored, including
            ' any number assigned on save.
            DispPO()
            VB.MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)

            ' Both answers end in Init and, when DefaultNewmode is "Y", pass the first toolbar
            ' button through the click handler if it is visible. Whatever its Tag selects in
            ' tbrGeneral_ButtonClick then runs.
            If VB.MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                Dim Event1 As System.Windows.Forms.ToolBarButtonClickEventArgs
                Init()
                If DefaultNewmode = "Y" Then
                    Event1 = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(0))
                    If tbrGeneral.Buttons.Item(0).Visible Then tbrGeneral_ButtonClick(Nothing, Event1)
                End If
            Else
                FormName = "PurchaseOrder"
                ' Printing must come before Init, because Init clears the Tag that holds the order
                ' id.
                Crystal_Print(CLng(Val(TextboxPoNo.Tag)))
                Dim Event1 As System.Windows.Forms.ToolBarButtonClickEventArgs
                Init()
                If DefaultNewmode = "Y" Then
                    Event1 = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(0))
                    If tbrGeneral.Buttons.Item(0).Visible Then tbrGeneral_ButtonClick(Nothing, Event1)
                End If
            End If
        Else
            MsgBox(RetVal, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    ''' <summary>
    ''' Loads the active base currency (BaseCurrency 'Y') into the currency box, its id into the Tag
    ''' and its exchange rate into txtExRate. Only the first returned row is used. When nothing
    ''' comes back, the fields keep their previous values.
    ''' </summary>
    Private Sub Get_Currecy()
        Dim xmlDocument As String
        Dim WovClient As New WovenServ.WovenService
        Dim DSTax As New DataSet
        Dim l As Integer, strTax_Percentage As String
        Dim strQry As String = "0.00"

        Try

            strQry = " select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where Active = 1 and BaseCurrency = 'Y' "

            ' ExecuteQuery returns an XML document, and GetDataSet turns its outer XML back into a
            ' DataSet.
            xmlDocument = WovClient.ExecuteQuery(Trim(strQry)).OuterXml
            DSTax = GetDataSet(xmlDocument, "")

            If DSTax Is Nothing Then Exit Sub
            If DSTax.Tables.Count = 0 Then Exit Sub
            If DSTax.Tables(0).Rows.Count = 0 Then Exit Sub
            If DSTax.Tables(0).Rows.Count < 0 Then Exit Sub

            txtCurrency.Text = Trim(DSTax.Tables(0).Rows(0).Item("Currency"))
            txtCurrency.Tag = Trim(DSTax.Tables(0).Rows(0).Item("CurrencyId"))
            txtExRate.Text = Trim(DSTax.Tables(0).Rows(0).Item("EXCHANGE_RATE"))

            With GridDetails
                ' Row 0 is the spread's column-header row, so the rate column is relabelled "Rate
                ' in" plus the currency name.
                .Row = 0
                .Col = COLRate
                .Text = "Rate in " & Trim(DSTax.Tables(0).Rows(0).Item("Currency")).ToString
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The client is disposed in Finally, so it is released on the early exits and on
            ' errors too.
            WovClient.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the payment-terms list with the distinct non-empty terms already stored on earlier
    ''' orders. Value and display both use that one column. When no order has terms yet, the list is
    ''' left as it was.
    ''' </summary>
    Private Sub LoadPaymentTerms()
        Dim xmlDocument As String
        Dim WovClient As New WovenServ.WovenService
        Dim DSTax As New DataSet
        Dim l As Integer, strTax_Percentage As String
        Dim strQry As String = "0.00"

        Try

            strQry = " select distinct paymentTerms from ELMEVEX_PO_Header where paymentTerms <> '' "

            xmlDocument = WovClient.ExecuteQuery(Trim(strQry)).OuterXml
            DSTax = GetDataSet(xmlDocument, "")

            If DSTax Is Nothing Then Exit Sub
            If DSTax.Tables.Count = 0 Then Exit Sub
            If DSTax.Tables(0).Rows.Count = 0 Then Exit Sub
            If DSTax.Tables(0).Rows.Count < 0 Then Exit Sub

            ' Save reads the combo's Text, so whatever earlier orders stored is exactly what
            ' appears here.
            cbPaymentTerms.DataSource = DSTax.Tables(0)
            cbPaymentTerms.ValueMember = "PaymentTerms"
            cbPaymentTerms.DisplayMember = "PaymentTerms"

        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            WovClient.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Turns the distinct percentages of active ledgers in group 12 with Tax_Type 'V' into a
    ''' tab-separated list, and makes the CGST percentage column a combo box with those choices.
    ''' </summary>
    Private Sub Get_Tax_Master(ByVal ProductId As Integer)
        Dim xmlDocument As String
        Dim WovClient As New WovenServ.WovenService
        Dim DSTax As New DataSet
        Dim l As Integer
        Dim strQry As String
        ' The list starts at "0.00", so zero is always the first choice. Rows of 5 and 12.5 give
        ' "0.00", tab, "5.00", tab, "12.50".
        Dim strTax_Percentage As String = "0.00"

        Try

            strQry = " select distinct Tax_Percentage from ELMEVEX_TAX_MST T,ELMEVEX_CUSTOMER_MST CM where 1=1 and LedgerId=Customer_Id and Group_Id =12 and T.Active='Y' and Tax_Type = 'V' order by Tax_Percentage "

            xmlDocument = WovClient.ExecuteQuery(Trim(strQry)).OuterXml
            DSTax = GetDataSet(xmlDocument, "")

            If DSTax Is Nothing Then Exit Sub
            If DSTax.Tables.Count = 0 Then Exit Sub
            If DSTax.Tables(0).Rows.Count = 0 Then Exit Sub

            For l = 0 To Val(DSTax.Tables(0).Rows.Count) - 1
                ' Each percentage is formatted as "#0.00", so 5 becomes "5.00" and 12.5 becomes
                ' "12.50".
                strTax_Percentage = strTax_Percentage & vbTab & Format(Val(DSTax.Tables(0).Rows(l).Item("Tax_Percentage")), "#0.00")
            Next l

            With GridDetails
                .Col = COLCGSTPer
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeComboBox
                .TypeComboBoxList = strTax_Percentage
            End With
            WovClient.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes one line: amount = quantity x rate (a zero amount leaves the cell blank), the
    ''' rate in base currency at the exchange rate (its tag keeps the line value in base currency)
    ''' and the discount amount from the discount %.
    ''' </summary>
    Private Sub GridCalculationRows(ByVal IntActRow As Integer)
        Dim dblRate, dblAmt As Double
        With GridDetails
            .Row = IntActRow : .Col = COLSel
            ' Unticked rows keep whatever their cells already hold.
            If Val(.Text) = 0 Then Exit Sub
            .Col = COLRate : dblRate = Val(.Text)
            ' The product goes through Format and back to a Double, so the line amount is rounded
            ' as Gen_Roundoff_Format rounds it. Quantity 3 at rate 12.5 gives 37.5.
            .Col = COLQuantity : dblAmt = Format(Val(.Text) * dblRate, Gen_Roundoff_Format)
            .Col = COLAmount
            If dblAmt = 0 Then .Text = "" Else .Text = Format(dblAmt, Gen_Roundoff_Format)
            .Col = COLRateInAED
            ' Rate 10 at exchange rate 3.5 shows 35. For quantity 4, the tag holds 40 × 3.5 = 140,
            ' which GridCalculation sums into txtAmountAED.
            .Text = Format(dblRate * Val(txtExRate.Text), Gen_Roundoff_Format)
            .CellTag = dblAmt * Val(txtExRate.Text)
            ' From here on, dblAmt holds the discount, not the amount: 5% of a 40 line is 2.
            .Col = COLDiscountPer : dblAmt = dblAmt * Val(.Text) / 100
            .Col = COLDiscAmt : .Text = Format(dblAmt, Gen_Roundoff_Format)
        End With
    End Sub

    ''' <summary>
    ''' Recomputes every line and the footer: gross, discount, excise on lines with an excise
    ''' ledger, GST on lines with a tax ledger for a local supplier that is neither SEZ nor
    ''' Composition (CGST and SGST within the company's state, IGST outside it), the round-off while
    ''' a new or edited order is open, the net amount and the value in base currency.
    ''' </summary>
    Private Sub GridCalculation(ByVal IntActRow As Integer)
        Dim dblAmt, dblTaxable, dblGross, dblDis, dblExc, dblCGST, dblSGST, dblIGST, dblAED, dblNet As Double
        ' GST is charged only for a local supplier that is neither SEZ nor Composition; import
        ' orders get no GST total.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        ' Compares the company's state code with the supplier's. A blank supplier code differs
        ' from a set company code, so that order falls to IGST.
        Dim blnIntra As Boolean = gblCompDet.StateCode = Trim(txtStateCode.Text)
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                ' Each row is recomputed before it is read, so the amount and discount cells
                ' summed below are current.
                GridCalculationRows(IntRow)
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                .Col = COLAmount : dblAmt = Val(.Text)
                .Col = COLRateInAED : dblAED += Val(.CellTag)
                ' Excise and every GST share this one base, the amount less discount; GST is not
                ' charged on the excise. Amount 1000 with discount 50 gives 950, excise at 10%
                ' gives 95, and CGST and SGST at 9% give 85.50 each.
                .Col = COLDiscAmt : dblTaxable = dblAmt - Val(.Text)
                dblGross += dblAmt : dblDis += Val(.Text)
                .Col = COLExciseLedger
                ' In a single-line If, every statement after Then runs only when the condition
                ' holds, including the one after the colon. A percentage on a line with no ledger
                ' therefore adds nothing.
                If Val(.CellTag) <> 0 Then .Col = COLExcisePer : dblExc += dblTaxable * Val(.Text) / 100
                If blnGST And blnIntra Then
                    .Col = COLCGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = COLCGSTPer : dblCGST += dblTaxable * Val(.Text) / 100
                    .Col = COLSGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = COLSGSTPer : dblSGST += dblTaxable * Val(.Text) / 100
                ElseIf blnGST Then
                    .Col = COLIGSTLedger
                    If Val(.CellTag) <> 0 Then .Col = COLIGSTPer : dblIGST += dblTaxable * Val(.Text) / 100
                End If
            Next
        End With
        ' Totals are rounded once, after summing, not line by line.
        dblExc = Format(dblExc, Gen_Roundoff_Format) : dblCGST = Format(dblCGST, Gen_Roundoff_Format)
        dblSGST = Format(dblSGST, Gen_Roundoff_Format) : dblIGST = Format(dblIGST, Gen_Roundoff_Format)
        ' With the figures above: 1000 - 50 + 95 + 85.50 + 85.50 = 1216.
        dblNet = dblGross - dblDis + dblExc + dblCGST + dblSGST + dblIGST
        ' The round-off is recomputed only while a new or edited order is open. For an order just
        ' shown, the stored amount and direction loaded by DispPO are applied as they are, and
        ' with the box unticked, whatever txtRoundAmt holds is still applied.
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.50 gives 0.50 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblNet, MidpointRounding.AwayFromZero)
                txtRoundAmt.Text = Format(Math.Abs(dblRounded - dblNet), Gen_Roundoff_Format)
                CmbRoundoff.SelectedIndex = If(dblRounded < dblNet, 1, 0)
            End If
        End If
        ' Index 0 adds the round-off, and any other index subtracts it. A blank amount counts as
        ' 0.
        If CmbRoundoff.SelectedIndex = 0 Then dblNet += Val(txtRoundAmt.Text) Else dblNet -= Val(txtRoundAmt.Text)
        TextBoxTotalAmount.Text = Format(dblGross, Gen_Roundoff_Format)
        TextBoxDiscount.Text = Format(dblDis, Gen_Roundoff_Format)
        txtExcise.Text = Format(dblExc, Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(dblCGST, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(dblSGST, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(dblIGST, Gen_Roundoff_Format)
        ' CST percentages are not summed; the CST total is always written as zero.
        TextBoxCstAmount.Text = Format(0, Gen_Roundoff_Format)
        TextBoxNetAmount.Text = Format(dblNet, Gen_Roundoff_Format)
        txtAmountAED.Text = Format(dblAED, Gen_Roundoff_Format)
    End Sub

    ''' <summary>An order is saved only with a supplier picked.</summary>
    Private Function Validate_ToSave() As Boolean
        ' Init leaves the Tag as "", which Val reads as 0. Without a supplier, the function
        ' returns its default, False.
        If Val(TextBoxSupplierCode.Tag) = 0 Then
            MessageBox.Show(Global_SelectSupplier_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Focus moves only when the name box is enabled, so a locked screen raises no error
            ' here.
            If TextBoxSupplierName.Enabled Then TextBoxSupplierName.Focus()
        Else
            Validate_ToSave = True
        End If
    End Function

    ''' <summary>
    ''' At least one line must be ticked, and every ticked line needs a product, a unit and a
    ''' quantity; the first line that fails is named and made active.
    ''' </summary>
    Private Function GridValidation() As Boolean
        Dim strMsg As String = ""
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Value) = 0 Then Continue For
                ' Set on the first ticked row. If no row is ticked, the loop ends with the default
                ' False and the message below is shown.
                GridValidation = True
                ' Each check runs only while strMsg is still empty, so a row reports only its
                ' first failure: product, then unit, then a quantity above zero.
                .Col = COLProduct : If Val(.CellTag) = 0 Then strMsg = "Please Select the Product"
                .Col = COLUnit : If strMsg = "" And Val(.CellTag) = 0 Then strMsg = "Please Select the Unit"
                .Col = COLQuantity : If strMsg = "" And Val(.Text) <= 0 Then strMsg = "Please Enter the Quantity"
                If strMsg <> "" Then
                    MessageBox.Show(strMsg & " in Row " & IntRow, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The active cell moves to the product column of the failing row, whichever
                    ' check failed.
                    .SetActiveCell(COLProduct, IntRow)
                    Return False
                End If
            Next
        End With
        If Not GridValidation Then MessageBox.Show("Please Enter the Products", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function

    ''' <summary>
    ''' Shows the order whose id is in TextboxPoNo.Tag as Save stored it: header, round-off and
    ''' lines, with the supplier, product, unit and ledger names looked up, then the totals.
    ''' </summary>
    Private Sub DispPO()
        ' One parameter array serves both queries.
        Dim prm() As WovenServ.SqlParameter = {New WovenServ.SqlParameter With {.ParameterName = "@PO_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextboxPoNo.Tag)}}
        Dim dsHead, dsDtl As DataSet
        ' Both queries turn dates into style-103 text (dd/mm/yyyy). Parsing that exact pattern
        ' with the invariant culture keeps the result independent of the machine's date settings.
        Dim Dmy As String = "dd/MM/yyyy", Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Try
            dsHead = ModMain.FillDatasetFromQuery("select H.PO_No,convert(varchar(10),H.PO_Date,103) as PO_Date,convert(varchar(10),H.DeliveryDate,103) as DeliveryDate," &
                "H.Supplier_Id,C.Customer_Code,C.Customer_Name,H.Remarks,H.Remarks2,H.Remarks3,H.Remarks4,H.PaymentTerms,H.CurrencyId,CU.Currency,CU.EXCHANGE_RATE," &
                "H.ShipTo,H.POType,H.StateId,H.StateCode,H.RoundOff,H.RoundOffAmt,H.Round_off_status,H.APPROVED,convert(varchar(10),H.ApprovedDate,103) as ApprovedDate" &
                " from ELMEVEX_PO_Header as H left outer join ELMEVEX_CUSTOMER_MST as C on H.Supplier_Id=C.Customer_Id" &
                " left outer join CurrencyMaster as CU on H.CurrencyId=CU.CurrencyId where H.PO_Id=@PO_Id", prm)
            ' With no header row for the id, the screen is left as it was.
            If dsHead Is Nothing OrElse dsHead.Tables.Count = 0 OrElse dsHead.Tables(0).Rows.Count = 0 Then Exit Sub
            dsDtl = ModMain.FillDatasetFromQuery("select D.Product_Details_Id,V.Category_Description,V.Product_Details_Code,V.ItemCode,V.Product_Details_Description," &
                "B.Brand,V.PHSNCode,D.OtherDesc,D.UOM_Id,U.UOM_Description,D.UOMtype,P.UOM_Id as Pri_UOM_Id,P.Snd_UOM,D.Order_Quantity,D.Rate,D.CST_Percentage," &
                "D.Discount_Percentage,D.ExciseId,E.Customer_Name as ExciseLedger,D.ExcisePer,D.GSTPer,D.TaxId,T.Customer_Name as TaxLedger,D.VAT_Percentage," &
                "D.SGSTId,S.Customer_Name as SGSTLedger,D.SGSTPer,D.IGSTId,I.Customer_Name as IGSTLedger,D.IGSTPer" &
                " from ELMEVEX_PO_Detail as D inner join ELMEVEX_View_Product_Details_Master as V on D.Product_Details_Id=V.Product_Details_Id left outer join ELMEVEX_Brand_MST as B on V.Brand_Id=B.Brand_Id" &
                " inner join ELMEVEX_Product_Details_MST as P on D.Product_Details_Id=P.Product_Details_Id left outer join ELMEVEX_UOM_MST as U on D.UOM_Id=U.UOM_Id" &
                " left outer join ELMEVEX_CUSTOMER_MST as E on D.ExciseId=E.Customer_Id left outer join ELMEVEX_CUSTOMER_MST as T on D.TaxId=T.Customer_Id" &
                " left outer join ELMEVEX_CUSTOMER_MST as S on D.SGSTId=S.Customer_Id left outer join ELMEVEX_CUSTOMER_MST as I on D.IGSTId=I.Customer_Id" &
                " where D.PO_Id=@PO_Id order by D.PO_Detail_Id", prm)
            With dsHead.Tables(0).Rows(0)
                TextboxPoNo.Text = Trim(.Item("PO_No"))
                DateTimePickerPoDate.Value = Date.ParseExact(Trim(.Item("PO_Date")), Dmy, Inv)
                ' A blank delivery date leaves the picker at its previous value (today, after
                ' Init).
                If Trim(.Item("DeliveryDate")) <> "" Then DTPDelivery.Value = Date.ParseExact(Trim(.Item("DeliveryDate")), Dmy, Inv)
                TextBoxSupplierCode.Text = Trim(.Item("Customer_Code")) : TextBoxSupplierCode.Tag = Val(.Item("Supplier_Id"))
                TextBoxSupplierName.Text = Trim(.Item("Customer_Name")) : TextBoxSupplierName.Tag = Val(.Item("Supplier_Id"))
                TextBoxRemark.Text = Trim(.Item("Remarks")) : txtRemarks2.Text = Trim(.Item("Remarks2"))
                txtRemarks3.Text = Trim(.Item("Remarks3")) : txtRemarks4.Text = Trim(.Item("Remarks4"))
                cbPaymentTerms.Text = Trim(.Item("PaymentTerms"))
                txtCurrency.Text = Trim(.Item("Currency")) : txtCurrency.Tag = Val(.Item("CurrencyId"))
                txtExRate.Text = Trim(.Item("EXCHANGE_RATE"))
                txtShipTo.Tag = Val(.Item("ShipTo"))
                ' Any stored type other than "Import" selects Local.
                If Trim(.Item("POType")) = "Import" Then RbtImport.Checked = True Else RbtLocal.Checked = True
                CmbState.SelectedValue = Val(.Item("StateId")) : txtStateCode.Text = Trim(.Item("StateCode"))
                ' The stored round-off direction and amount are restored, and GridCalculation
                ' applies them at the end. After Search, Optype is empty, so they are used
                ' unchanged; after a save, Optype is still New or Edit, so they are recomputed.
                CmbRoundoff.Text = Trim(.Item("RoundOff")) : txtRoundAmt.Text = Trim(.Item("RoundOffAmt"))
                CheckBoxRoundoff.Checked = Trim(.Item("Round_off_status")) = "Y"
                ChckApproval.Checked = Trim(.Item("APPROVED")) = "Y"
                If ChckApproval.Checked Then ApprovedDate.Value = Date.ParseExact(Trim(.Item("ApprovedDate")), Dmy, Inv)
            End With
            With GridDetails
                ' Setting MaxRows to 0 first clears the old lines before the grid is sized to the
                ' stored count.
                .MaxRows = 0
                .MaxRows = dsDtl.Tables(0).Rows.Count
                For i As Integer = 0 To dsDtl.Tables(0).Rows.Count - 1
                    Dim r As DataRow = dsDtl.Tables(0).Rows(i)
                    .Row = i + 1
                    ' Only ticked lines are ever saved, so every stored line is shown ticked.
                    .Col = COLSel : .Text = 1
                    .Col = COLCategory : .Text = Trim(r("Category_Description"))
                    ' The code column shows either the product code or the item code, depending on
                    ' ProductCodeRequired. Its tag carries the UOMtype that Save reads back.
                    .Col = COLItemCode : .Text = Trim(r(If(ProductCodeRequired = "Y", "Product_Details_Code", "ItemCode"))) : .CellTag = Trim(r("UOMtype"))
                    .Col = COLProduct : .Text = Trim(r("Product_Details_Description")) : .CellTag = Val(r("Product_Details_Id"))
                    .Col = COLBrand : .Text = Trim(r("Brand"))
                    .Col = COLHSNCode : .Text = Trim(r("PHSNCode"))
                    .Col = COLOtherDesc : .Text = Trim(r("OtherDesc"))
                    .Col = COLUnit : .Text = Trim(r("UOM_Description")) : .CellTag = Val(r("UOM_Id"))
                    .Col = COLQuantity : .Text = Val(r("Order_Quantity"))
                    ' The rate cell's tag holds the product's primary unit id, and the amount
                    ' cell's tag holds its second unit.
                    .Col = COLRate : .Text = Val(r("Rate")) : .CellTag = Val(r("Pri_UOM_Id"))
                    .Col = COLCSTPer : .Text = Val(r("CST_Percentage"))
                    .Col = COLDiscountPer : .Text = Val(r("Discount_Percentage"))
                    .Col = COLExciseLedger : .Text = Trim(r("ExciseLedger")) : .CellTag = Val(r("ExciseId"))
                    .Col = COLGSTPer : .Text = Val(r("GSTPer"))
                    .Col = COLExcisePer : .Text = Val(r("ExcisePer"))
                    .Col = COLCGSTLedger : .Text = Trim(r("TaxLedger")) : .CellTag = Val(r("TaxId"))
                    .Col = COLCGSTPer : .Text = Val(r("VAT_Percentage"))
                    .Col = COLSGSTLedger : .Text = Trim(r("SGSTLedger")) : .CellTag = Val(r("SGSTId"))
                    .Col = COLSGSTPer : .Text = Val(r("SGSTPer"))
                    .Col = COLIGSTLedger : .Text = Trim(r("IGSTLedger")) : .CellTag = Val(r("IGSTId"))
                    .Col = COLIGSTPer : .Text = Val(r("IGSTPer"))
                    .Col = COLAmount : .CellTag = Val(r("Snd_UOM"))
                Next
            End With
            ' The footer totals are not loaded from the header; they are rebuilt here from the
            ' loaded lines.
            GridCalculation(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the screen for the next order: header, lines and totals cleared, the payment terms
    ''' list reloaded and the toolbar as on load.
    ''' </summary>
    Private Sub Init()
        ' An empty Optype keeps GridCalculation from recomputing the round-off. POId 0 makes the
        ' next save a new order unless Search sets an id.
        Optype = ""
        POId = 0
        TextboxPoNo.Text = "" : TextboxPoNo.Tag = ""
        DateTimePickerPoDate.Value = Today : DTPDelivery.Value = Today
        TextBoxSupplierCode.Text = "" : TextBoxSupplierCode.Tag = ""
        TextBoxSupplierName.Text = "" : TextBoxSupplierName.Tag = ""
        TextBoxRemark.Text = "" : txtRemarks2.Text = "" : txtRemarks3.Text = "" : txtRemarks4.Text = ""
        txtShipTo.Text = "" : txtShipTo.Tag = ""
        txtRegType.Text = "" : txtStateCode.Text = ""
        RbtLocal.Checked = True
        ChckApproval.Checked = False
        ' The round-off box starts ticked only when AutoRoundOff_Reqd is "Y".
        CheckBoxRoundoff.Checked = AutoRoundOff_Reqd = "Y"
        CmbRoundoff.SelectedIndex = 0 : txtRoundAmt.Text = ""
        TextBoxTotalAmount.Text = "" : TextBoxDiscount.Text = "" : txtExcise.Text = "" : txtCGSTAmt.Text = ""
        txtSGSTAmt.Text = "" : txtIGSTAmt.Text = "" : TextBoxCstAmount.Text = "" : TextBoxNetAmount.Text = "" : txtAmountAED.Text = ""
        ' Clearing first and then setting one row leaves a single empty line.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        LoadPaymentTerms()
        ToolbarWhenLoad(tbrGeneral)
    End Sub

    ''' <summary>
    ''' The toolbar: New opens an empty order in the base currency, Edit opens the order shown,
    ''' Delete removes it, Save stores it, Cancel resets the screen, Search picks an order to show,
    ''' Print prints the order shown and Exit closes the form.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Dispatches on the clicked button's Tag string. A tag not listed does nothing.
        Select Case e.Button.Tag
            Case "Add"
                ' Init runs first because it clears Optype and the currency fields. The new mode
                ' and the base currency are set after it, so they survive.
                Init()
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                Get_Currecy()
                TextBoxSupplierName.Focus()
            Case "Edit"
                ' Edit only changes the mode and the toolbar; the order already on screen is not
                ' reloaded.
                If Val(TextboxPoNo.Tag) = 0 Then Exit Sub
                Optype = "Edit"
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Dim Message As String
                Try
                    ' PODelete reports success with an empty string. A raised exception is turned
                    ' into its message and shown in the same way.
                    Message = New WovenServ.WovenService().PODelete(Val(TextboxPoNo.Tag))
                Catch ex As Exception
                    Message = ex.Message
                End Try
                If Message = "" Then
                    MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                    Init()
                Else
                    MsgBox(Message, MsgBoxStyle.Critical, Me.Text)
                End If
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            Case "Help"
                ' The search is limited to the current company and starts from the number typed in
                ' the box.
                Dim PO As clsGblSearch.ELMEVEX_POType = New clsGblSearch().ELMEVEX_POHelp(Trim(TextboxPoNo.Text), " and PH.Company_Id=" & Val(gblCompId))
                If Not PO.Ret Then Exit Sub
                ' Init zeroes POId and the Tag, so the chosen id must be set after it.
                Init()
                POId = PO.PO_Id
                TextboxPoNo.Tag = PO.PO_Id
                DispPO()
                ToolbarWhenEditOrDelete(tbrGeneral)
            Case "Print"
                If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                FormName = "PurchaseOrder"
                ' With no order shown, the id is 0 and Crystal_Print returns at once.
                Crystal_Print(CLng(Val(TextboxPoNo.Tag)))
            Case "Exit"
                If MsgBox(Global_StrCloseMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Shows the purchase order report for POId in the report window, with mailing, and keeps the
    ''' PDF copy (PurchaseOrder.pdf) that the mail attaches; its lines (USP_PO_Detail_RdlcPrint) are
    ''' kept for the report in PurchaseOrderPrint.xml.
    ''' </summary>
    Private Sub Crystal_Print(ByVal POId As Long)
        ' An id of 0 means no order is loaded, so nothing is printed.
        If POId = 0 Then Exit Sub
        Try
            Dim frm1 As New frmCryReport
            Dim rpt As New ReportDocument
            Dim Logon As New ConnectionInfo
            Dim Conn As New System.Data.Common.DbConnectionStringBuilder()
            ' The detail procedure is called with the order id. With no rows, only a message is
            ' shown and no report opens.
            Dim DS As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_PO_Detail_RdlcPrint", {New WovenServ.SqlParameter With {.ParameterName = "@PO_Id", .DbType = WovenServ.DbType.Int64, .Value = POId}}).OuterXml, "")
            If DS.Tables.Count < 1 OrElse DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found") : Exit Sub
            End If
            ' The folder is created before the XML file is written into it.
            CreateDirectory()
            DS.WriteXml(CryXmlPath & "\PurchaseOrderPrint.xml")
            rpt.Load(CryFilePath & "\PO_Print_Fmt.rpt")
            ' The report reads its tables from the service's database, as the other prints do.
            Conn.ConnectionString = New WovenServ.WovenService().Get_Con_Uname_Pwd("")
            ' Each value is read from the service's connection string by its standard key; TryCast
            ' gives Nothing when a value is not a string.
            Logon.ServerName = TryCast(Conn("Data Source"), String)
            Logon.DatabaseName = TryCast(Conn("Initial Catalog"), String)
            Logon.UserID = TryCast(Conn("User ID"), String)
            Logon.Password = TryCast(Conn("Password"), String)
            ' Every table in the report gets the same logon, so all of them query the same
            ' database.
            For Each Tbl As CrystalDecisions.CrystalReports.Engine.Table In rpt.Database.Tables
                Dim Info As TableLogOnInfo = Tbl.LogOnInfo
                Info.ConnectionInfo = Logon
                Tbl.ApplyLogOnInfo(Info)
            Next
            ' The report receives the order id, the company name prefixed with "For ", and the
            ' currency shown on screen.
            rpt.SetParameterValue("@PO_Id", POId)
            rpt.SetParameterValue("CompanyName", "For " & gblCompDet.Company)
            rpt.SetParameterValue("CurrCode", Trim(txtCurrency.Text))
            frm1.Subjectmail = "RE : Purchase Order"
            frm1.LedgerId = Val(TextBoxSupplierCode.Tag)
            frm1.crv.ReportSource = rpt
            frm1.picMail.Visible = True
            ' The viewer opens before the export. The PDF always goes to the same file name, so
            ' each print writes the same path.
            frm1.Show()
            ' The PDF folder is checked before the export writes into it.
            CheckFolder_Pdf()
            With rpt.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = pdf_Directory & "\PurchaseOrder.pdf"}
                .FormatOptions = New PdfRtfWordFormatOptions
            End With
            rpt.Export()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
