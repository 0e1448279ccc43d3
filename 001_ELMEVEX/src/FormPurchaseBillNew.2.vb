' Resets and configures the purchase bill entry form. Init calls ClearText to blank the header,
' total and grid fields, then locks the entry controls through Enable_Disable_Controls and reopens
' only the bill number and supplier name. The two header routines switch the bill number, supplier
' invoice number, supplier and warehouse fields between editable and read-only. The bill number is
' typed in only when manual numbering is "Y". Supplier_Help searches active Sundry Creditors
' ledgers of the current company and copies the chosen supplier's name, code, id, registration
' type and state into the header.
Namespace ELMEVEX
Partial Public Class FormPurchaseBillNew
    Inherits System.Windows.Forms.Form

    Private WithEvents LabelDebitRaised As System.Windows.Forms.Label
    Private WithEvents TextBoxFreightCharge As System.Windows.Forms.TextBox

#Region "Procedures"

    Private Sub Init()
        ' ClearText must run before the branch is filled because it blanks txtBranch; reversing
        ' these steps would leave the branch empty.
        ClearText()
        Optype = ""
        ' All entry controls are disabled first, and then the bill number and supplier name are
        ' enabled again so a bill can be looked up or a supplier picked before a mode is chosen.
        Enable_Disable_Controls(False)
        txtPurNo.Enabled = True
        txtLedgerName.Enabled = True
        txtBranch.Text = gblBranchDet.Branch_Name
        txtBranch.Tag = gblBranchId
        txtPurNo.Focus()
        PanelInvoice1.BackColor = Color.Moccasin
        PanelInvoice2.BackColor = Color.LavenderBlush
        PanelInvoice3.BackColor = Color.Moccasin
        PanelInvoice4.BackColor = Color.LavenderBlush
        PanelInvoice1.Visible = True
        PanelInvoice2.Visible = True
        PanelInvoice3.Visible = True
        PanelInvoice4.Visible = True
        If DefaultNewmode = "Y" Then
            CheckdefaultNewmode()
        End If
        txtPurNo.Enabled = True
        txtPurNo.ReadOnly = False
    End Sub

    Private Sub ClearText()
        txtPurNo.Text = ""
        txtPurNo.Tag = ""
        dtPurDate.Value = gDate
        txtPINo.Text = ""
        dtPIdate.Value = gDate
        TextBoxSupplierCode.Text = ""
        TextBoxSupplierCode.Tag = ""
        txtLedgerName.Text = ""
        txtLedgerName.Tag = ""
        TextBoxRemark.Text = ""
        txtGrossAmt.Text = ""
        txtDiscAmt.Text = ""
        txtCGSTAmt.Text = ""
        TextBoxCstAmount.Text = ""
        txtBranch.Tag = ""
        txtBranch.Text = ""
        txtTotalQty.Text = ""
        txtNetAmt.Text = ""
        ComboBoxPayMode.SelectedIndex = 0
        LabelPaymentCaption.Visible = False
        LabelDebitRaised.Visible = False
        ' Setting MaxRows to 0 discards every existing line, and setting it back to 1 leaves a
        ' single blank row for entry.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = 1
        ' Same reset for the charges grid, which always restarts with four blank rows, and its total.
        GrdOtherCharges.MaxRows = 0
        GrdOtherCharges.MaxRows = 4
        GridCalc_Other()
        If AutoRoundOff_Reqd = "Y" Then
            CheckBoxRoundoff.Checked = True
        Else
            CheckBoxRoundoff.Checked = False
        End If
        txtCurrency.Text = ""
        txtExRate.Text = ""
        TxtWarehouse.Text = String.Empty
        TxtWarehouse.Tag = String.Empty
        CmbType.SelectedIndex = 0
        ' A new DataTable drops any serial entries held for the previous bill before
        ' Create_serial_Datatable runs.
        serialdt = New DataTable
        Create_serial_Datatable()

        ToolbarWhenLoad(tbrGeneral)
        ChangeStatic()
        RbtLocal.Checked = True
        txtExciseAmt.Text = ""
        Me.GrpInvoiceType.Enabled = True
        txtBillDisc.Text = ""
        txtIGSTAmt.Text = ""
        txtSGSTAmt.Text = ""
        ' The state list is loaded with the company's state chosen in it.
        LoadState()
        Me.PIId = 0
        Change_Decimal(0)
        txtStateCode.Text = ""
        txtRegType.Text = ""
        CmbRoundoff.SelectedIndex = 0
        txtRoundAmt.Text = ""
        Clear_InvoiceRate()
        ' Currency and exchange rate end up disabled here, whatever state Enable_Disable_Controls
        ' gave them earlier.
        txtCurrency.Enabled = False
        txtExRate.Enabled = False
        TextBoxFreightCharge.Text = ""
        txtLandingCost.Text = ""
    End Sub

    Private Sub Header_WithOut_ReadOnly()

        ' Everything is enabled first, and the lines below then make the bill number read-only
        ' unless manual numbering is "Y".
        Enable_Disable_Controls(True)
        If Trim(PINo_Manual_Required) = "Y" Then
            txtPurNo.Enabled = True
            txtPurNo.ReadOnly = False
        Else
            txtPurNo.Enabled = True
            txtPurNo.ReadOnly = True
        End If
        txtPINo.Enabled = True
        txtPINo.ReadOnly = False
        txtLedgerName.Enabled = True
        txtLedgerName.ReadOnly = False
        TxtWarehouse.Enabled = True
        TxtWarehouse.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Keeps the four key header fields enabled but read-only, so their values stay visible and
    ''' selectable without being editable, whatever the manual numbering setting.
    ''' </summary>
    Private Sub Header_WithReadOnly()
        If Trim(PINo_Manual_Required) = "Y" Then
            txtPurNo.Enabled = True
            txtPurNo.ReadOnly = True
        Else
            txtPurNo.Enabled = True
            txtPurNo.ReadOnly = True
        End If
        txtPINo.Enabled = True
        txtPINo.ReadOnly = True
        txtLedgerName.Enabled = True
        txtLedgerName.ReadOnly = True
        TxtWarehouse.Enabled = True
        TxtWarehouse.ReadOnly = True
    End Sub

    ''' <summary>
    ''' The entry controls of a bill, the currency and exchange rate among them; the total fields are
    ''' not part of this set and keep their own state.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        txtPurNo.Enabled = Enable
        dtPurDate.Enabled = Enable
        txtPINo.Enabled = Enable
        dtPIdate.Enabled = Enable
        txtLedgerName.Enabled = Enable
        TextBoxRemark.Enabled = Enable
        GridDetails.Enabled = Enable
        CmbType.Enabled = Enable
        TxtWarehouse.Enabled = Enable
        GrpInvoiceType.Enabled = Enable
        txtBillDisc.Enabled = Enable
        ComboBoxPayMode.Enabled = Enable
        CmbRoundoff.Enabled = Enable
        txtRoundAmt.Enabled = Enable
        CheckBoxRoundoff.Enabled = Enable
        txtCurrency.Enabled = Enable
        txtExRate.Enabled = Enable
    End Sub

    Private Sub Supplier_Help()
        Dim SqlStr As String = ""
        Dim objSearchStr As New clsGblSearch
        Dim SupplierCode As clsGblSearch.ELMEVEX_CustomerType = Nothing
        Try
            ' Each clause begins with " and", so the string is appended to a condition inside
            ' ELMEVEX_CustomerHelp, and that query must expose tc, GroupName and Company_Id.
            SqlStr = SqlStr & " and tc.Active = 'Y'"
            SqlStr = SqlStr & " and GroupName = 'Sundry Creditors'"
            ' Val turns the company id into a number, so a non-numeric value becomes 0 in the SQL
            ' text.
            SqlStr = SqlStr & " and (Company_Id =" & Val(gblCompId) & ") "
            'Show help
            SupplierCode = objSearchStr.ELMEVEX_CustomerHelp(Trim(Me.txtLedgerName.Text), SqlStr, "")
            ' When no supplier is chosen, Ret is False and focus goes back to the supplier name so
            ' the user can try again.
            If SupplierCode.Ret = True Then
                Me.txtLedgerName.Text = Trim(SupplierCode.Customer_Name)
                ' Both tags hold the supplier id, while the text boxes show the name and the code.
                Me.txtLedgerName.Tag = Val(SupplierCode.Customer_Id)
                Me.TextBoxSupplierCode.Text = Trim(SupplierCode.Customer_Code)
                Me.TextBoxSupplierCode.Tag = Val(SupplierCode.Customer_Id)
                txtRegType.Text = SupplierCode.RegType.ToString
                CmbState.SelectedValue = CStr(SupplierCode.StateId)
                txtStateCode.Text = SupplierCode.StateCode
                ' Only the exact text "India" marks a local purchase, and any other country, blank
                ' included, selects import.
                If SupplierCode.Country = "India" Then
                    RbtLocal.Checked = True
                Else
                    RbtImport.Checked = True
                End If
                Me.txtPINo.Focus()
            Else
                Me.txtLedgerName.Focus()
            End If
        Catch ex As Exception
            ' Fields already copied before an exception stay set, and the message is only shown to
            ' the user.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region
End Class
End Namespace
