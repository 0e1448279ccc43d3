' Enters, saves, deletes, looks up and exports a sales order made of a header and its product
' lines. Load reads the company settings and binds the states, then Init leaves the screen idle; a
' form tagged "Sales_Order" with a positive Oid then shows that order. Toolbar buttons set Optype
' ("" idle, "New", "Edit", "Delete"), and the customer and order helps check it. Save validates,
' recalculates every row and the totals, and packs the header and lines into two tables of one
' DataSet. That DataSet goes to the service as XML, and the saved order is then reloaded through
' Retrive_Edit. Grid cells keep display values in Text and ids in CellTag, and Save and
' Retrive_Edit use the same column-to-field mapping.
Imports System.Globalization

Namespace ELMEVEX
Partial Public Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form

#Region "Initialize"

    ''' <summary>
    ''' Back to the idle screen: everything cleared and locked except the order number, from which
    ''' a saved order is looked up.
    ''' </summary>
    Private Sub Init()
        ' ClearText sets Optype to "" and disables the number box, so these lines reopen only the
        ' number. Enter or F2 in it then calls SO_Help, which works only while Optype is "".
        ClearText()
        txtSalesOrderNo.Enabled = True
        txtSalesOrderNo.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Blanks the header, the lines and the totals, sets the defaults (today, local, this branch)
    ''' and leaves the entry controls disabled.
    ''' </summary>
    Private Sub ClearText()
        ' An empty Optype is the idle state: txtSalesOrderNo_KeyDown needs it, and Customer_Help
        ' refuses it.
        Optype = ""
        GetFromQuatation = "N"
        txtSalesOrderNo.Text = "" : txtSalesOrderNo.Tag = ""
        DateTimePickerPoDate.Value = Today
        DateTimePickerDeliveryDate.Value = Today
        TextBoxSupplierCode.Text = "" : TextBoxSupplierCode.Tag = ""
        TextBoxSupplierName.Text = "" : TextBoxSupplierName.Tag = ""
        TextBoxcustporef.Text = ""
        Datecustporef.Value = Today
        TextBoxSalesMan.Text = "" : TextBoxSalesMan.Tag = ""
        ' The branch defaults to the logged-in branch, with its name in Text and its id in Tag.
        TextBoxCBranch.Text = gblBranchDet.Branch_Name : TextBoxCBranch.Tag = gblBranchId
        TextBoxRemark.Text = ""
        txtCurrency.Text = "" : txtCurrency.Tag = ""
        txtExRate.Text = ""
        txtOrderNo.Text = ""
        DateTimePickerRefDate.Value = Today
        txtRegType.Text = ""
        txtStateCode.Text = ""
        CheckBoxApporve.Checked = False
        DateTimePickerApproveDate.Value = Today
        RbtLocal.Checked = True
        ChkItemFromQuotation.Checked = False
        ChckboxIgstapplicable.Checked = False
        ' Load upper-cases AutoRoundOff_Reqd, so a stored "y" also ticks round-off here.
        CheckBoxRoundoff.Checked = (AutoRoundOff_Reqd = "Y")
        ' Index 0 stands for "+": Save writes "-" only for index 1.
        cmbRoundOff.SelectedIndex = 0
        txtRoundOff.Text = ""
        txtBillDisc.Text = ""
        TextBoxTotalAmount.Text = ""
        TextBoxDiscount.Text = ""
        txtDutyAmt.Text = ""
        txtCGSTAmt.Text = ""
        txtSGSTAmt.Text = ""
        txtIGSTAmt.Text = ""
        TextBoxNetAmount.Text = ""
        txtTotalQty.Text = ""
        ' MaxRows 0 drops every row; the lines grid keeps one blank row.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        PanelinvoiceRate.Visible = False
        CurrentRow = 0
        ToolbarWhenLoad(tbrGeneral)
        ' Runs last, so every control is disabled after its value has been reset.
        Enable_Disable_Controls(False)
    End Sub

    ''' <summary>
    ''' Switches the entry controls together. Currency and exchange rate stay disabled, as they
    ''' come from the base currency.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' Callers override the number box after this: Add enables it only for manual numbering,
        ' Edit disables it, and Init enables it for lookup.
        txtSalesOrderNo.Enabled = Enable
        DateTimePickerPoDate.Enabled = Enable
        DateTimePickerDeliveryDate.Enabled = Enable
        TextBoxSupplierName.Enabled = Enable
        TextBoxcustporef.Enabled = Enable
        Datecustporef.Enabled = Enable
        TextBoxRemark.Enabled = Enable
        txtOrderNo.Enabled = Enable
        DateTimePickerRefDate.Enabled = Enable
        CmbState.Enabled = Enable
        GrpSOType.Enabled = Enable
        ChkItemFromQuotation.Enabled = Enable
        ChckboxIgstapplicable.Enabled = Enable
        CheckBoxApporve.Enabled = Enable
        DateTimePickerApproveDate.Enabled = Enable
        CheckBoxRoundoff.Enabled = Enable
        cmbRoundOff.Enabled = Enable
        txtRoundOff.Enabled = Enable
        txtBillDisc.Enabled = Enable
        GridDetails.Enabled = Enable
        ' These five stay disabled whatever Enable is. Only the helps, the Add defaults and
        ' Retrive_Edit fill them.
        TextBoxSupplierCode.Enabled = False
        TextBoxSalesMan.Enabled = False
        TextBoxCBranch.Enabled = False
        txtCurrency.Enabled = False
        txtExRate.Enabled = False
    End Sub

#End Region

#Region "Toolbar and form events"

    ''' <summary>
    ''' The case is chosen by the button's Tag, as on the quotation screen.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' A button whose Tag matches none of these strings does nothing.
        Select Case e.Button.Tag
            Case "Add"
                ' ClearText runs first because it disables everything; enabling comes next, and
                ' the number-box rule last, so each later step wins.
                ClearText()
                Enable_Disable_Controls(True)
                ' With SONo_Manual_Required "Y", the typed number is saved. Otherwise Save sends 0
                ' as Order_No for a new order.
                txtSalesOrderNo.Enabled = (Trim(SONo_Manual_Required) = "Y")
                Optype = "New"
                ToolbarWhenAdd(tbrGeneral)
                ' The order is the user's own unless another salesman is picked.
                TextBoxSalesMan.Text = gblUserDet.strUserName
                TextBoxSalesMan.Tag = Val(gblUserDet.User_Id)
                ' ClearText left the currency Tag blank, so without this call Validate_ToSave
                ' would stop at "Please Select Currency".
                CurrencyInitial()
                TextBoxSupplierName.Focus()
            Case "Edit"
                ' Edit keeps the values on screen without reloading them. The locked number box
                ' keeps the Tag, the Order_Id that Save sends, as the loaded order's id.
                Optype = "Edit"
                Enable_Disable_Controls(True)
                txtSalesOrderNo.Enabled = False
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Answering No leaves Optype as it was; only Yes sets "Delete" before Delete runs.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Optype = "Delete"
                Delete()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                ' Init drops every unsaved entry, so the user is asked first.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Init()
            Case "Help"
                ' The lookup starts from the idle state. A picked order runs Init again before it
                ' is shown.
                Optype = ""
                SO_Help()
            Case "Print"
                ' A blank or zero Tag means no order is loaded or saved, so there is nothing to
                ' export.
                If Val(txtSalesOrderNo.Tag) = 0 Then Exit Sub
                If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Export_excel()
        End Select
    End Sub

    ''' <summary>
    ''' The company's settings this screen reads, the states for the place of supply, then the
    ''' idle screen; opened from the approval list (Tag "Sales_Order") it shows the order Oid.
    ''' </summary>
    Private Sub FormPurchaseOrder1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        WriteTaxLedgers()
        ProductCodeRequired = Trim(gblParameterValue("ProductCodeRequired", gblCompDet.CompanyId, gblBranchId))
        ' This value is upper-cased but not trimmed. Retrive_Edit shows three-decimal rates only
        ' when it equals "Y" exactly.
        ThreedigitsReqinSales = UCase(gblParameterValue("ThreedigitsReqinSales", gblCompDet.CompanyId, gblBranchId))
        AutoRoundOff_Reqd = UCase(Trim(gblParameterValue("AutoRoundOff_Reqd", gblCompDet.CompanyId, gblBranchId)))
        ' Add and Save both read this to decide whether the typed order number is used.
        SONo_Manual_Required = UCase(Trim(gblParameterValue("SONo_Manual_Required", gblCompDet.CompanyId, gblBranchId)))
        DupProduct = IIf(UCase(Trim(gblParameterValue("DupProduct", gblCompDet.CompanyId, gblBranchId))) = "Y", "Y", "N")
        StateDS = ModMain.FillDatasetFromQuery("select StateId,StateName,StateCode from StateMst order by StateName", {})
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            CmbState.DisplayMember = "StateName" : CmbState.ValueMember = "StateId" : CmbState.DataSource = StateDS.Tables(0)
        End If
        Init()
        ' Runs after Init, so the order loads onto a cleared screen. A form with no Tag trims to
        ' an empty string and stays idle.
        If Trim(CStr(Me.Tag)) = "Sales_Order" AndAlso Oid > 0 Then Retrive_Edit(Oid)
    End Sub

    Private Sub FormPurchaseOrder1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormPurchaseOrder1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormPurchaseOrder1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub

    Private Sub FormPurchaseOrder1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    ''' <summary>
    ''' Picks the customer of a new or edited order: its ids, GST registration and place of supply.
    ''' </summary>
    Private Sub Customer_Help()
        ' Only while adding or editing; in any other state the key is ignored.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        Dim objHelp As New clsGblSearch
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType
        Try
            ' This filter allows customers of the current company or those with Common=1. Unlike
            ' the supplier help, it sets no group or active condition.
            GetId = objHelp.ELMEVEX_CustomerHelp(Trim(TextBoxSupplierName.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
            If Not GetId.Ret Then Exit Sub
            TextBoxSupplierName.Text = Trim(GetId.Customer_Name)
            TextBoxSupplierName.Tag = Val(GetId.Customer_Id)
            TextBoxSupplierCode.Text = Trim(GetId.Customer_Code)
            TextBoxSupplierCode.Tag = Val(GetId.Customer_Id)
            txtRegType.Text = Trim(GetId.RegType)
            txtStateCode.Text = Trim(GetId.StateCode)
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(GetId.StateId)
            ' Totals are recalculated because the state and registration just changed. The local
            ' or export choice is not touched here.
            TotalCallAmt(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextBoxSupplierName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplierName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Customer_Help()
    End Sub

    ''' <summary>
    ''' Ticked, the product help of the lines lists this customer's quotation lines (GridHelp reads
    ''' GetFromQuatation) and each line keeps its quotation.
    ''' </summary>
    Private Sub ChkItemFromQuotation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkItemFromQuotation.CheckedChanged
        ' Only the flag changes here: lines already in the grid keep whatever quotation tags they
        ' hold.
        GetFromQuatation = IIf(ChkItemFromQuotation.Checked, "Y", "N")
    End Sub

    Private Sub txtSalesOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesOrderNo.KeyDown
        ' While adding or editing, these keys in the number box start no lookup.
        If (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) And Optype = "" Then SO_Help()
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the help of the active column (product, unit); the line and the totals
    ''' follow each key.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Return Or e.keyCode = Keys.F2 Then
            Try
                ' For F2 this screen passes "F1" to GridHelp; Enter passes an empty string.
                GridHelp(GridDetails.ActiveCol, GridDetails.ActiveRow, IIf(e.keyCode = Keys.F2, "F1", ""))
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
        ' The active row is recalculated before the totals, for every key, including after a help
        ' error.
        GridCalculationRows(GridDetails.ActiveRow)
        TotalCallAmt(GridDetails.ActiveRow)
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' EditChange fires while a cell is being typed in, so the line and the totals follow each
        ' keystroke.
        GridCalculationRows(e.row)
        TotalCallAmt(e.row)
    End Sub

#End Region

#Region "Save, Delete, Help, Print"

    ''' <summary>
    ''' A customer and the base currency, and at least one line whose product, unit and quantity
    ''' are given.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        ' The code box's Tag is set by Customer_Help and Retrive_Edit. ClearText's "" reads as 0
        ' and fails here.
        If Val(TextBoxSupplierCode.Tag) = 0 Then
            MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Information, Me.Text)
            If TextBoxSupplierName.Enabled Then TextBoxSupplierName.Focus()
            Return False
        End If
        ' CurrencyInitial on Add or Retrive_Edit sets this Tag; without it the save stops.
        If Val(txtCurrency.Tag) = 0 Then
            MsgBox("Please Select Currency", MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        Dim Lines As Integer = 0
        With GridDetails
            ' Rows with 0 or a blank in COLSel are skipped, including the trailing blank row.
            ' Checking stops at the first bad row: a selected row 3 with no unit shows "Please
            ' Select the Unit in Row 3", and later rows are not checked.
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                Lines += 1
                .Col = COLProduct
                If Val(.CellTag) = 0 Then
                    MsgBox("Please Select the Product in Row " & IntRow, MsgBoxStyle.Information, Me.Text)
                    Return False
                End If
                .Col = GRDColUOM
                If Val(.CellTag) = 0 Then
                    MsgBox("Please Select the Unit in Row " & IntRow, MsgBoxStyle.Information, Me.Text)
                    Return False
                End If
                .Col = COLAct_Qty
                ' A zero, negative or non-numeric quantity fails; for example "abc" reads as 0.
                If Val(.Text) <= 0 Then
                    MsgBox("Please Enter the Quantity in Row " & IntRow, MsgBoxStyle.Information, Me.Text)
                    Return False
                End If
            Next
        End With
        ' A grid with only blank rows leaves Lines at 0, so the order needs at least one selected
        ' line.
        If Lines = 0 Then
            MsgBox("Please Enter the Product Details", MsgBoxStyle.Information, Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sends the header and its lines to the service in one call (SalesOrderSave). A reply that
    ''' reads as a non-zero number is the saved id; anything else is shown as the error.
    ''' </summary>
    Private Sub Save()
        ' Validation reads the cells as typed. Each row is then recomputed, followed by the totals
        ' from row 1, so the amounts sent match the grid.
        If Not Validate_ToSave() Then Exit Sub
        For IntRow As Integer = 1 To GridDetails.MaxRows
            GridCalculationRows(IntRow)
        Next
        TotalCallAmt(1)
        Dim MyDataSet As New DataSet
        Dim Dt As DataTable
        Dim row As DataRow
        Dim strXMLString As String
        Dim objDispatch As New WovenServ.WovenService
        ' blnGST needs a local order whose reg type is neither SEZ nor Composition. blnIntra also
        ' needs the company's state code to equal the customer's. For example, a local customer
        ' with code "33" and company "33" sends CGST and SGST, while code "29" sends IGST only; an
        ' export or SEZ order always goes the IGST way.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)

        Dt = New DataTable("ELMEVEX_SalesOrder_Hdr")
        ' Each "Name:Type" entry becomes a column of that System type. An entry without a colon is
        ' a String, so "Order_No:Int64" is Int64 and "Order_Date" is String.
        For Each Col As String In {"Order_Id:Int64", "Order_No:Int64", "Order_Date", "Type", "Company_Id:Int64", "CBranch_Id:Int64", "Customer_Id:Int64",
                "Cust_PO_Ref", "Cust_PO_Ref_dt", "Delivery_Date", "Remarks", "SalesMan_Id:Int64", "CurrencyId:Int64", "Total_Amount:Double",
                "Discount_Amount:Double", "BillDisc:Double", "DutyAmt:Double", "VAT_Amount:Double", "SGSTAmt:Double", "IGSTAmt:Double",
                "RoundOff", "RoundOffAmt:Double", "Round_off_status", "Net_Amount:Double", "So_TransType", "PIRef_No", "PIRef_Date",
                "StateId:Int64", "StateCode", "IGSTApplicable", "Approve", "ApproveDate", "ApproveBy:Int64", "Created_By:Int64", "Created_On",
                "Modified_By:Int64", "Modified_On", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        row = Dt.NewRow
        ' For a new order the Tag is "", which gives 0; for an edited order it holds the loaded
        ' id.
        row("Order_Id") = Val(txtSalesOrderNo.Tag)
        ' A new order with automatic numbering sends 0. Every other case sends the number read
        ' from the box.
        row("Order_No") = IIf(Optype = "New" And Trim(SONo_Manual_Required) <> "Y", 0, Val(txtSalesOrderNo.Text))
        ' Dates are sent as text through DtToYMD, which is why their columns are Strings.
        row("Order_Date") = DtToYMD(DateTimePickerPoDate.Value)
        row("Type") = "R"
        row("Company_Id") = Val(gblCompId)
        row("CBranch_Id") = Val(gblBranchId)
        row("Customer_Id") = Val(TextBoxSupplierCode.Tag)
        row("Cust_PO_Ref") = Trim(TextBoxcustporef.Text)
        row("Cust_PO_Ref_dt") = DtToYMD(Datecustporef.Value)
        row("Delivery_Date") = DtToYMD(DateTimePickerDeliveryDate.Value)
        row("Remarks") = Trim(TextBoxRemark.Text)
        row("SalesMan_Id") = Val(TextBoxSalesMan.Tag)
        row("CurrencyId") = Val(txtCurrency.Tag)
        row("Total_Amount") = Val(TextBoxTotalAmount.Text)
        row("Discount_Amount") = Val(TextBoxDiscount.Text)
        row("BillDisc") = Val(txtBillDisc.Text)
        row("DutyAmt") = Val(txtDutyAmt.Text)
        row("VAT_Amount") = Val(txtCGSTAmt.Text)
        row("SGSTAmt") = Val(txtSGSTAmt.Text)
        row("IGSTAmt") = Val(txtIGSTAmt.Text)
        ' Round-off index 1 is sent as "-" and anything else as "+"; Retrive_Edit maps it back the
        ' same way.
        row("RoundOff") = IIf(cmbRoundOff.SelectedIndex = 1, "-", "+")
        row("RoundOffAmt") = Val(txtRoundOff.Text)
        row("Round_off_status") = IIf(CheckBoxRoundoff.Checked, "Y", "N")
        row("Net_Amount") = Val(TextBoxNetAmount.Text)
        ' Only the export button gives "Export"; Retrive_Edit sets Local to the opposite of it.
        row("So_TransType") = IIf(RbtExport.Checked, "Export", "Local")
        row("PIRef_No") = Trim(txtOrderNo.Text)
        row("PIRef_Date") = DtToYMD(DateTimePickerRefDate.Value)
        row("StateId") = Val(CmbState.SelectedValue)
        row("StateCode") = Trim(txtStateCode.Text)
        row("IGSTApplicable") = IIf(ChckboxIgstapplicable.Checked, "Y", "N")
        ' Unapproved orders carry the fixed date "19000101" and approver 0, as the approval list reads them.
        row("Approve") = IIf(CheckBoxApporve.Checked, "Y", "N")
        row("ApproveDate") = IIf(CheckBoxApporve.Checked, DtToYMD(DateTimePickerApproveDate.Value), "19000101")
        row("ApproveBy") = IIf(CheckBoxApporve.Checked, gblUserId, 0)
        row("Created_By") = gblUserId
        ' The creator and modifier fields are both set to today and the current user on every
        ' save, new or edit.
        row("Created_On") = DtToYMD(Today)
        row("Modified_By") = gblUserId
        row("Modified_On") = DtToYMD(Today)
        ' OpType carries "New" or "Edit" so the service knows which one it is saving.
        row("OpType") = Trim(Optype)
        Dt.Rows.Add(row)
        MyDataSet.Tables.Add(Dt)

        Dt = New DataTable("ELMEVEX_SalesOrder_Dtl")
        For Each Col As String In {"Order_Dtl_ID:Int64", "Order_Id:Int64", "Product_Id:Int64", "Category_Id:Int64", "UOM_Id:Int64", "Act_UOM:Int64",
                "Pri_UOM:Int64", "Sec_UOM:Int64", "Order_Qty:Double", "Rate:Double", "Act_Qty:Double", "Act_Rate:Double", "Pri_Qty:Double",
                "Pri_Rate:Double", "Sec_Qty:Double", "Sec_Rate:Double", "ConQty:Double", "MRP_Rate:Double", "OtherDesc", "Discount:Double",
                "DisAmt:Double", "ExciseId:Int64", "ExcisePer:Double", "CST_Percentage:Double", "GSTPer:Double", "TaxId:Int64",
                "VAT_Percentage:Double", "SGSTId:Int64", "SGSTPer:Double", "IGSTId:Int64", "IGSTPer:Double", "Amount:Double",
                "Quotation_Id:Int64", "QuotationDtlId:Int64", "OpType"}
            Dt.Columns.Add(Col.Split(":"c)(0), Type.GetType("System." & If(Col.Contains(":"), Col.Split(":"c)(1), "String")))
        Next
        With GridDetails
            ' A line is saved only when column 1 holds a non-zero value; blank rows are skipped.
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                row = Dt.NewRow
                ' Every line is sent with Order_Dtl_ID 0 and OpType "New", even when editing,
                ' under the header's Tag id.
                row("Order_Dtl_ID") = 0
                row("Order_Id") = Val(txtSalesOrderNo.Tag)
                .Col = COLCategory : row("Category_Id") = Val(.CellTag)
                .Col = COLProduct : row("Product_Id") = Val(.CellTag)
                ' The unit goes into both UOM_Id and Act_UOM. The quantity and rate below are
                ' likewise sent twice.
                .Col = GRDColUOM : row("UOM_Id") = Val(.CellTag) : row("Act_UOM") = Val(.CellTag)
                .Col = COLPri_Unit : row("Pri_UOM") = Val(.CellTag)
                .Col = COLSec_Unit : row("Sec_UOM") = Val(.CellTag)
                .Col = COLAct_Qty : row("Order_Qty") = Val(.Text) : row("Act_Qty") = Val(.Text)
                .Col = COLAct_Rate : row("Rate") = Val(.Text) : row("Act_Rate") = Val(.Text)
                .Col = COLPri_Qty : row("Pri_Qty") = Val(.Text)
                .Col = COLPri_Rate : row("Pri_Rate") = Val(.Text)
                .Col = COLSec_Qty : row("Sec_Qty") = Val(.Text)
                .Col = COLSec_Rate : row("Sec_Rate") = Val(.Text)
                ' The discount cell's CellTag carries ConQty, and Retrive_Edit puts it back in the
                ' same place.
                .Col = COLDiscountPer : row("Discount") = Val(.Text) : row("ConQty") = Val(.CellTag)
                .Col = COLDiscAmt : row("DisAmt") = Val(.Text)
                .Col = COLMRP : row("MRP_Rate") = Val(.Text)
                .Col = GRDColDescription : row("OtherDesc") = Trim(.Text)
                .Col = COLExciseLedger : row("ExciseId") = Val(.CellTag)
                .Col = COLExcisePer : row("ExcisePer") = Val(.Text)
                .Col = COLCSTPer : row("CST_Percentage") = Val(.Text)
                .Col = COLGSTPer : row("GSTPer") = Val(.Text)
                ' GST split as the totals take it: same state CGST + SGST, otherwise IGST.
                row("TaxId") = 0 : row("VAT_Percentage") = 0 : row("SGSTId") = 0 : row("SGSTPer") = 0 : row("IGSTId") = 0 : row("IGSTPer") = 0
                If blnIntra Then
                    .Col = COLCGSTPer : row("VAT_Percentage") = Val(.Text)
                    .Col = COLCGSTDesc : row("TaxId") = Val(.CellTag)
                    .Col = COLSGSTPer : row("SGSTPer") = Val(.Text)
                    .Col = COLSGSTDesc : row("SGSTId") = Val(.CellTag)
                Else
                    .Col = COLIGSTPer : row("IGSTPer") = Val(.Text)
                    .Col = COLIGSTDesc : row("IGSTId") = Val(.CellTag)
                End If
                ' From a quotation the brand cell keeps the quotation line and the HSN cell the quotation.
                .Col = COLBrand : row("QuotationDtlId") = Val(.CellTag)
                .Col = COLHSNCode : row("Quotation_Id") = Val(.CellTag)
                .Col = COLAmount : row("Amount") = Val(.Text)
                row("OpType") = "New"
                Dt.Rows.Add(row)
            Next
        End With
        MyDataSet.Tables.Add(Dt)

        Me.Cursor = Cursors.WaitCursor
        Try
            ' GetXMLDoc turns both tables into one XML document. On an exception the cursor is
            ' restored, and the screen and Optype stay as they were.
            strXMLString = objDispatch.SalesOrderSave(GetXMLDoc(MyDataSet))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' Val reads the leading number of the reply: "125" is a saved id, while a message, or "0",
        ' reads as 0 and is shown.
        If Val(strXMLString) <> 0 Then
            ' The id is taken before Init clears the Tag: the returned id for a new order, the
            ' loaded one for an edit.
            Dim OrderId As Long = IIf(Optype = "New", Val(strXMLString), Val(txtSalesOrderNo.Tag))
            Call Init()
            ' The saved order stays on screen, with the number the service gave it.
            Retrive_Edit(OrderId)
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(strXMLString, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the order on screen. An empty reply means it was deleted; any other text is the
    ''' service's message and the screen is left as it is.
    ''' </summary>
    Private Sub Delete()
        Dim Message As String
        Dim objGen As New WovenServ.WovenService
        Me.Cursor = Cursors.AppStarting
        Try
            ' The order id comes from the number box's Tag, which Retrive_Edit sets.
            Message = objGen.SalesOrderDelete(Val(txtSalesOrderNo.Tag), 0)
        Catch excep As Exception
            Me.Cursor = Cursors.Default
            MsgBox(excep.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' Success returns to the idle screen. On failure Optype stays "Delete" and the order stays
        ' on screen.
        If Message = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)
            Call Init()
        Else
            MsgBox(Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Looks up a saved order of this company and branch by its number and shows it.
    ''' </summary>
    Private Sub SO_Help()
        Dim objHelp As New clsGblSearch
        Dim Getid As clsGblSearch.ELMEVEX_OrderType
        Try
            ' The typed number is the search text, limited to the current company and branch.
            Getid = objHelp.ELMEVEX_Order_NoHelp(Trim(txtSalesOrderNo.Text), " and PH.Company_Id=" & Val(gblCompId) & " and PH.CBranch_Id=" & Val(gblBranchId))
            If Not Getid.Ret Then Exit Sub
            ' Init runs only once an order is picked, so a cancelled help leaves the screen as it
            ' was.
            Init()
            Retrive_Edit(Getid.Order_Id)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a saved order: its header, its lines with the texts and tags the product help gives a
    ''' new line, and the totals.
    ''' </summary>
    Private Sub Retrive_Edit(ByVal OrderId As Long)
        ' The same parameter array serves both the header query and the lines query.
        Dim Param() As WovenServ.SqlParameter = {New WovenServ.SqlParameter With {.ParameterName = "@Order_Id", .DbType = WovenServ.DbType.Int64, .Value = OrderId}}
        Dim ds As DataSet = ModMain.FillDatasetFromQuery("select H.Order_Id,H.prefix_order_no,H.Order_Date,H.Customer_Id,C.Customer_Code,C.Customer_Name,C.RegisterType," &
            "H.Cust_PO_Ref,H.Cust_PO_Ref_dt,H.Delivery_Date,H.Remarks,H.SalesMan_Id,isnull(U.User_Name,'') as User_Name,H.CurrencyId,CU.Currency,CU.EXCHANGE_RATE," &
            "H.BillDisc,H.RoundOff,H.RoundOffAmt,H.Round_off_status,H.So_TransType,H.PIRef_No,H.PIRef_Date,H.StateId,H.StateCode,H.IGSTApplicable,H.Approve,H.ApproveDate" &
            " from ELMEVEX_SalesOrder_Hdr as H inner join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id=H.Customer_Id left outer join ELMEVEX_USER_MST as U on U.User_Id=H.SalesMan_Id" &
            " left outer join CurrencyMaster as CU on CU.CurrencyId=H.CurrencyId where H.Order_Id=@Order_Id", Param)
        ' With no header row, the screen stays as Init left it.
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim h As DataRow = ds.Tables(0).Rows(0)
        ' Text gets the prefixed number for display. Tag gets the numeric id used by Save, Delete
        ' and Print.
        txtSalesOrderNo.Text = Trim(h("prefix_order_no").ToString) : txtSalesOrderNo.Tag = Val(h("Order_Id"))
        DateTimePickerPoDate.Value = CDate(h("Order_Date"))
        TextBoxSupplierCode.Text = Trim(h("Customer_Code").ToString) : TextBoxSupplierCode.Tag = Val(h("Customer_Id"))
        TextBoxSupplierName.Text = Trim(h("Customer_Name").ToString) : TextBoxSupplierName.Tag = Val(h("Customer_Id"))
        txtRegType.Text = Trim(h("RegisterType").ToString)
        TextBoxcustporef.Text = Trim(h("Cust_PO_Ref").ToString)
        ' A null date reads as "", and then the picker keeps today from ClearText.
        If Trim(h("Cust_PO_Ref_dt").ToString) <> "" Then Datecustporef.Value = CDate(h("Cust_PO_Ref_dt"))
        If Trim(h("Delivery_Date").ToString) <> "" Then DateTimePickerDeliveryDate.Value = CDate(h("Delivery_Date"))
        TextBoxRemark.Text = Trim(h("Remarks").ToString)
        TextBoxSalesMan.Text = Trim(h("User_Name").ToString) : TextBoxSalesMan.Tag = Val(h("SalesMan_Id"))
        txtCurrency.Text = Trim(h("Currency").ToString) : txtCurrency.Tag = Val(h("CurrencyId"))
        txtExRate.Text = Format(Val(h("EXCHANGE_RATE").ToString), "0.00")
        txtBillDisc.Text = Val(h("BillDisc").ToString)
        CheckBoxRoundoff.Checked = (Trim(h("Round_off_status").ToString) = "Y")
        cmbRoundOff.SelectedIndex = IIf(Trim(h("RoundOff").ToString) = "-", 1, 0)
        txtRoundOff.Text = Val(h("RoundOffAmt").ToString)
        ' Export is set first, and Local takes the opposite.
        RbtExport.Checked = (Trim(h("So_TransType").ToString) = "Export")
        RbtLocal.Checked = Not RbtExport.Checked
        txtOrderNo.Text = Trim(h("PIRef_No").ToString)
        If Trim(h("PIRef_Date").ToString) <> "" Then DateTimePickerRefDate.Value = CDate(h("PIRef_Date"))
        If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(h("StateId").ToString)
        txtStateCode.Text = Trim(h("StateCode").ToString)
        ChckboxIgstapplicable.Checked = (Trim(h("IGSTApplicable").ToString) = "Y")
        CheckBoxApporve.Checked = (Trim(h("Approve").ToString) = "Y")
        ' When the order is not approved, the approval date keeps the today value that ClearText
        ' set.
        If CheckBoxApporve.Checked AndAlso Trim(h("ApproveDate").ToString) <> "" Then DateTimePickerApproveDate.Value = CDate(h("ApproveDate"))

        ds = ModMain.FillDatasetFromQuery("select D.*,P.Product_Details_Description,isnull(P.ItemCode,'') as ItemCode,isnull(P.Product_Details_Code,'') as Product_Details_Code," &
            "isnull(P.PHSNCode,'') as PHSNCode,isnull(U.UOM_Description,'') as UOM_Description,isnull(PU.UOM_Description,'') as PriUOM_Description," &
            "isnull(SU.UOM_Description,'') as SecUOM_Description,isnull(CG.Customer_Name,'') as CGSTLedger,isnull(SG.Customer_Name,'') as SGSTLedger," &
            "isnull(IG.Customer_Name,'') as IGSTLedger,isnull(EX.Customer_Name,'') as ExciseLedger from ELMEVEX_SalesOrder_Dtl as D" &
            " inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id=D.Product_Id left outer join ELMEVEX_UOM_MST as U on U.UOM_Id=D.UOM_Id" &
            " left outer join ELMEVEX_UOM_MST as PU on PU.UOM_Id=D.Pri_UOM left outer join ELMEVEX_UOM_MST as SU on SU.UOM_Id=D.Sec_UOM" &
            " left outer join ELMEVEX_CUSTOMER_MST as CG on CG.Customer_Id=D.TaxId left outer join ELMEVEX_CUSTOMER_MST as SG on SG.Customer_Id=D.SGSTId" &
            " left outer join ELMEVEX_CUSTOMER_MST as IG on IG.Customer_Id=D.IGSTId left outer join ELMEVEX_CUSTOMER_MST as EX on EX.Customer_Id=D.ExciseId" &
            " where D.Order_Id=@Order_Id order by D.Order_Dtl_ID", Param)
        ' Clearing the grid first removes the previous order's lines before the new rows are
        ' sized.
        GridDetails.MaxRows = 0
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
            ' A rate of 12.5 shows as "12.500" when the setting is "Y" and "12.50" otherwise; this
            ' applies to all three rates.
            Dim Fmt As String = IIf(ThreedigitsReqinSales = "Y", "#0.000", "#0.00")
            GridDetails.MaxRows = ds.Tables(0).Rows.Count
            With GridDetails
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    Dim r As DataRow = ds.Tables(0).Rows(i)
                    .Row = i + 1
                    ' Setting COLSel to 1 marks each loaded line so that validation and Save
                    ' include it.
                    .Col = COLSel : .Text = 1
                    .Col = COLCategory : .CellTag = Val(r("Category_Id").ToString)
                    ' Shows Product_Details_Code when ProductCodeRequired is "Y", otherwise
                    ' ItemCode.
                    .Col = COLItemCode : .Text = Trim(IIf(ProductCodeRequired = "Y", r("Product_Details_Code"), r("ItemCode")).ToString)
                    .Col = COLProduct : .Text = Trim(r("Product_Details_Description").ToString) : .CellTag = Val(r("Product_Id").ToString)
                    ' The quotation ids go back into the Brand and HSN tags, so saving again keeps
                    ' the link.
                    .Col = COLBrand : .CellTag = Val(r("QuotationDtlId").ToString)
                    .Col = COLHSNCode : .Text = Trim(r("PHSNCode").ToString) : .CellTag = Val(r("Quotation_Id").ToString)
                    .Col = GRDColDescription : .Text = Trim(r("OtherDesc").ToString)
                    .Col = GRDColUOM : .Text = Trim(r("UOM_Description").ToString) : .CellTag = Val(r("UOM_Id").ToString)
                    .Col = COLMRP : .Text = Format(Val(r("MRP_Rate").ToString), "#0.00")
                    .Col = COLPri_Unit : .Text = Trim(r("PriUOM_Description").ToString) : .CellTag = Val(r("Pri_UOM").ToString)
                    .Col = COLSec_Unit : .Text = Trim(r("SecUOM_Description").ToString) : .CellTag = Val(r("Sec_UOM").ToString)
                    .Col = COLAct_Qty : .Text = Val(r("Act_Qty").ToString)
                    .Col = COLPri_Qty : .Text = Val(r("Pri_Qty").ToString)
                    .Col = COLSec_Qty : .Text = Val(r("Sec_Qty").ToString)
                    .Col = COLAct_Rate : .Text = Format(Val(r("Act_Rate").ToString), Fmt)
                    .Col = COLPri_Rate : .Text = Format(Val(r("Pri_Rate").ToString), Fmt)
                    .Col = COLSec_Rate : .Text = Format(Val(r("Sec_Rate").ToString), Fmt)
                    .Col = COLCSTPer : .Text = Format(Val(r("CST_Percentage").ToString), Gen_Roundoff_Format)
                    .Col = COLDiscountPer : .Text = Val(r("Discount").ToString) : .CellTag = Val(r("ConQty").ToString)
                    .Col = COLDiscAmt : .Text = Format(Val(r("DisAmt").ToString), Gen_Roundoff_Format)
                    .Col = COLExciseLedger : .Text = Trim(r("ExciseLedger").ToString) : .CellTag = Val(r("ExciseId").ToString)
                    .Col = COLGSTPer : .Text = Format(Val(r("GSTPer").ToString), Gen_Roundoff_Format)
                    .Col = COLExcisePer : .Text = Val(r("ExcisePer").ToString)
                    .Col = COLCGSTDesc : .Text = Trim(r("CGSTLedger").ToString) : .CellTag = Val(r("TaxId").ToString)
                    .Col = COLCGSTPer : .Text = Format(Val(r("VAT_Percentage").ToString), Gen_Roundoff_Format)
                    .Col = COLSGSTDesc : .Text = Trim(r("SGSTLedger").ToString) : .CellTag = Val(r("SGSTId").ToString)
                    .Col = COLSGSTPer : .Text = Format(Val(r("SGSTPer").ToString), Gen_Roundoff_Format)
                    .Col = COLIGSTDesc : .Text = Trim(r("IGSTLedger").ToString) : .CellTag = Val(r("IGSTId").ToString)
                    .Col = COLIGSTPer : .Text = Format(Val(r("IGSTPer").ToString), Gen_Roundoff_Format)
                    .Col = COLAmount : .Text = Format(Val(r("Amount").ToString), Gen_Roundoff_Format)
                Next
            End With
        End If
        ' One blank row is added after the lines for new entries; an order with no lines still
        ' gets it.
        GridDetails.MaxRows = GridDetails.MaxRows + 1
        ' The header query reads no totals, so they are rebuilt here from the grid rows.
        TotalCallAmt(1)
        ToolbarWhenDisplay(tbrGeneral)
    End Sub

    ''' <summary>
    ''' Writes the order on screen into a new workbook through Exportb2b and leaves Excel open on
    ''' it; any error ends the export without a message, as on the quotation screen.
    ''' </summary>
    Private Sub Export_excel()
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Try
            xlApp = New Excel.Application
            xlWorkBook = xlApp.Workbooks.Add(System.Reflection.Missing.Value)
            ' The new sheet goes after the first one. Exportb2b fills it, it is renamed SO-number,
            ' and only the sheet named "sheet1" is then deleted.
            ws = xlWorkBook.Worksheets.Add(, xlWorkBook.Worksheets(1), , )
            Call Exportb2b()
            ws.Name = "SO-" & Trim(txtSalesOrderNo.Text)
            xlWorkBook.Worksheets("sheet1").Delete()
            MsgBox("Export Completed ", MsgBoxStyle.Information, Me.Text)
            ' Excel becomes visible only after the completion message is closed.
            xlApp.Visible = True
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
End Namespace
