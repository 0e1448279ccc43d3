Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder
    Inherits System.Windows.Forms.Form

    Private Sub VAT_Help()
        Dim Cond As String = ""
        Dim ELMEVEXSearch As New clsGblSearch
        Dim Cust As New clsGblSearch.ELMEVEX_CustomerType
        Dim UserList As String = ""
        Try
            With GridDetails
                .Row = .ActiveRow
                .Col = COLCGSTPer
                Cond = " And tc.TaxPer='" & Val(.Text) & "'"
                Cond = Cond & " and (tc.Company_Id =" & Val(gblCompId) & ") "
                If VatSepReq = "Y" Then
                    Cond &= " and tc.TaxType= 'Input'"
                End If

                Cond &= " and tc.TaxCat='VAT'"
                .Row = .ActiveRow
                .Col = COLCGSTLedger
                Cust = ELMEVEXSearch.ELMEVEX_CustomerHelp(Trim(.Text), Cond, "")
                If Cust.Ret = True Then
                    .Row = .ActiveRow
                    .Col = COLCGSTLedger
                    .Text = Trim(Cust.Customer_Name)
                    .CellTag = Val(Cust.Customer_Id)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Excise_Help()
        Dim Cond As String = ""
        Dim ELMEVEXSearch As New clsGblSearch
        Dim Cust As New clsGblSearch.ELMEVEX_CustomerType
        Dim UserList As String = ""
        Try
            With GridDetails
                Cond = Cond & " and (tc.Company_Id =" & Val(gblCompId) & ") "
                Cond &= " and tc.TaxCat in ('Excise')"
                .Row = .ActiveRow
                .Col = COLExcisePer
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


    Private Function Save()
        Dim RetVal As String
        If Not Validate_ToSave() Then Exit Function
        If Not (GridValidation()) Then Exit Function

        If VB.MsgBox("Do You Want to Save ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Function

        GridCalculation(1)
        Dim RetStr As String, dsPO As New DataSet, dtHead As DataTable, dtDetail As DataTable, dtRowHead As DataRow, slNo As Long, dtRowDetail() As DataRow, nCtrl As Long

        slNo = 0
        nCtrl = 0

        Dim xmlString As String
        Dim xmlDocument As New System.Xml.XmlDocument()
        Dim WovClient As New WovenServ.WovenService

        Me.Cursor = Cursors.WaitCursor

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

        TextboxPoNo.Tag = POId
        dtRowHead("PO_Id") = Val(TextboxPoNo.Tag)
        dtRowHead("PO_No") = Val(TextboxPoNo.Text)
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
        dtRowHead("VAT_Amount") = Val(txtCGSTAmt.Text)
        dtRowHead("CST_Amount") = Val(TextBoxCstAmount.Text)
        dtRowHead("Net_Amount") = Val(TextBoxNetAmount.Text)
        dtRowHead("CurrencyId") = Val(txtCurrency.Tag)
        dtRowHead("Branch_Id") = Val(gblBranchId)
        dtRowHead("PaymentTerms") = Trim(cbPaymentTerms.Text)
        dtRowHead("Created_By") = gblUserId
        dtRowHead("Created_on") = DtToYMD(Today)
        dtRowHead("Modified_by") = gblUserId
        dtRowHead("Modified_on") = DtToYMD(Today)
        dtRowHead("AmountinAED") = Val(txtAmountAED.Text)
        dtRowHead("ShipTo") = Val(txtShipTo.Tag)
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
            For slNo = 1 To .MaxRows

                .Row = slNo
                .Col = 1
                If Not (Val(.Value) = 0) Then
                    dtRowHead = dtDetail.NewRow
                    nCtrl = nCtrl + 1
                    .Row = slNo
                    dtRowHead("PO_Id") = Val(TextboxPoNo.Tag)
                    .Col = 4
                    dtRowHead("Product_Details_Id") = Val(.CellTag)
                    .Col = 8
                    dtRowHead("UOM_Id") = Val(.CellTag)
                    .Col = 9
                    dtRowHead("Order_Quantity") = Val(.Text)
                    .Col = COLRate
                    dtRowHead("Rate") = Val(.Text)
                    .Col = COLCSTPer
                    dtRowHead("CST_Percentage") = Val(.Text)
                    .Col = COLDiscountPer
                    dtRowHead("Discount_Percentage") = Val(.Text)
                    .Col = COLRateInAED
                    dtRowHead("RateinAED") = Trim(.Text)
                    .Col = 3
                    dtRowHead("UOMtype") = Trim(.CellTag)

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

                    .Col = 7
                    dtRowHead("OtherDesc") = Trim(.Text)

                    .Col = COLDiscAmt
                    dtRowHead("DiscAmt") = Val(.Text)
                    .Col = COLExcisePer
                    dtRowHead("ExcisePer") = Val(.Text)
                    .Col = COLExciseLedger
                    dtRowHead("ExciseId") = Val(.CellTag)
                    .Col = 16
                    dtRowHead("GSTPer") = Val(.Text)
                    dtRowHead("OpType") = Trim(Optype)
                    dtDetail.Rows.Add(dtRowHead)
                End If
            Next slNo
        End With
        dsPO.Tables.Add(dtDetail)

        WovClient = New WovenServ.WovenService
        Try
            RetVal = WovClient.POSave(GetXMLDoc(dsPO))
        Catch ex As Exception
            Me.Cursor = Cursors.[Default]
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

        WovClient.Dispose()
        Me.Cursor = Cursors.Default

        If Not (Val(RetVal) = 0) Then
            If Optype = "New" Then
                TextboxPoNo.Tag = Val(RetVal)
            End If
            Me.Cursor = Cursors.Default
            DispPO()
            VB.MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)

            If VB.MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                Dim Event1 As System.Windows.Forms.ToolBarButtonClickEventArgs
                Init()
                If DefaultNewmode = "Y" Then
                    Event1 = New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons.Item(0))
                    If tbrGeneral.Buttons.Item(0).Visible Then tbrGeneral_ButtonClick(Nothing, Event1)
                End If
            Else
                FormName = "PurchaseOrder"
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

    Private Sub Get_Currecy()
        Dim xmlDocument As String
        Dim WovClient As New WovenServ.WovenService
        Dim DSTax As New DataSet
        Dim l As Integer, strTax_Percentage As String
        Dim strQry As String = "0.00"

        Try

            strQry = " select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where Active = 1 and BaseCurrency = 'Y' "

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
                .Row = 0
                .Col = COLRate
                .Text = "Rate in " & Trim(DSTax.Tables(0).Rows(0).Item("Currency")).ToString
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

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

            cbPaymentTerms.DataSource = DSTax.Tables(0)
            cbPaymentTerms.ValueMember = "PaymentTerms"
            cbPaymentTerms.DisplayMember = "PaymentTerms"

        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub Get_Tax_Master(ByVal ProductId As Integer)
        Dim xmlDocument As String
        Dim WovClient As New WovenServ.WovenService
        Dim DSTax As New DataSet
        Dim l As Integer
        Dim strQry As String
        Dim strTax_Percentage As String = "0.00"

        Try

            strQry = " select distinct Tax_Percentage from ELMEVEX_TAX_MST T,ELMEVEX_CUSTOMER_MST CM where 1=1 and LedgerId=Customer_Id and Group_Id =12 and T.Active='Y' and Tax_Type = 'V' order by Tax_Percentage "

            xmlDocument = WovClient.ExecuteQuery(Trim(strQry)).OuterXml
            DSTax = GetDataSet(xmlDocument, "")

            If DSTax Is Nothing Then Exit Sub
            If DSTax.Tables.Count = 0 Then Exit Sub
            If DSTax.Tables(0).Rows.Count = 0 Then Exit Sub

            For l = 0 To Val(DSTax.Tables(0).Rows.Count) - 1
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

End Class
End Namespace
