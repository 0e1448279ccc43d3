Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    '-----Added for credit access--------

    Private Function CreditAccess() As Boolean
        Try
            Dim SSQL1 As String
            Dim SSQL2 As String
            Dim wsFile1 As New WovenServ.WovenService
            wsFile1 = New WovenServ.WovenService
            Dim UserPassword As New WovenServ.SqlParameter
            Dim User_Code As New WovenServ.SqlParameter
            Dim Code As String = ""
            Dim pwd As String = ""
            Dim DSUser As DataSet
            Dim SQL As String
            Dim SqlUserCode As String
            Dim Credit_Fromdate_Changed As Boolean = False
            SQL = "Select User_Id,User_Code,User_Name,Password from Elmevex_User_Mst where Credit_Access='Y' "
            SqlUserCode = wsFile1.ExecuteQuery(SQL.ToString).OuterXml
            DSUser = GetDataSet(SqlUserCode, "")
            Code = "'" & DSUser.Tables(0).Rows(0).Item("User_Code").ToString.Replace("'", "''") & "'"
            User_Code.ParameterName = "@UserCode"
            User_Code.DbType = WovenServ.DbType.String
            User_Code.Value = Code
            pwd = "'" & Trim(TextBoxUserPsw.Text).Replace("'", "''") & "'"
            UserPassword.ParameterName = "@Password"
            UserPassword.DbType = WovenServ.DbType.String
            UserPassword.Value = pwd
            SSQL1 = "Select User_Id,User_Code,Password,Credit_Password from ELMEVEX_USER_MST where User_Code =" & Code & " And Credit_Password=" & pwd & ""
            SSQL2 = wsFile1.ExecuteQuery(SSQL1).OuterXml
            Dim DS As DataSet = GetDataSet(SSQL2, "")
            If DS.Tables.Count = 1 Then
                CreditAccess = False
            Else
                CreditAccess = True
            End If
            Return CreditAccess
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
    End Function
    Private Function CreditAccessSave() As Boolean
        Try
            Dim SSQL1 As String
            Dim SSQL2 As String
            Dim wsFile1 As New WovenServ.WovenService
            wsFile1 = New WovenServ.WovenService
            Dim UserPassword As New WovenServ.SqlParameter
            Dim User_Code As New WovenServ.SqlParameter
            Dim Code As String = ""
            Dim pwd As String = ""
            Dim DSUser As DataSet
            Dim SQL As String
            Dim SqlUserCode As String
            Dim Credit_Fromdate_Changed As Boolean = False
            SQL = "Select User_Id,User_Code,User_Name,Password from Elmevex_User_Mst where Credit_Access='Y' "
            SqlUserCode = wsFile1.ExecuteQuery(SQL.ToString).OuterXml
            DSUser = GetDataSet(SqlUserCode, "")
            Code = "'" & DSUser.Tables(0).Rows(0).Item("User_Code").ToString.Replace("'", "''") & "'"
            User_Code.ParameterName = "@UserCode"
            User_Code.DbType = WovenServ.DbType.String
            User_Code.Value = Code
            pwd = "'" & Trim(TextBoxSaveUserPassword.Text).Replace("'", "''") & "'"
            UserPassword.ParameterName = "@Password"
            UserPassword.DbType = WovenServ.DbType.String
            UserPassword.Value = pwd
            SSQL1 = "Select User_Id,User_Code,Password,Credit_Password from ELMEVEX_USER_MST where User_Code =" & Code & " And Credit_Password=" & pwd & ""
            SSQL2 = wsFile1.ExecuteQuery(SSQL1).OuterXml
            Dim DS As DataSet = GetDataSet(SSQL2, "")
            If DS.Tables.Count = 1 Then
                CreditAccessSave = False
            Else
                CreditAccessSave = True
            End If
            Return CreditAccessSave
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
    End Function
    Private Sub ButtonPanelSaveUserPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPanelSaveUserPassword.Click
        If TextBoxSaveUserPassword.Text = "" Then
            MsgBox("Please Enter the Password", MsgBoxStyle.Information, Me.Text)
            TextBoxSaveUserPassword.Focus()
        Else
            If CreditAccessSave() Then
                MsgBox("Invalid Password", MsgBoxStyle.Information, Me.Text)
                TextBoxSaveUserPassword.Text = ""
            Else
                PanelSaveUserPassword.Visible = False
                Unlock_Bill()
                TextBoxSaveUserPassword.Text = ""
                CreditPass = True
                Call Save()
                Exit Sub
            End If
        End If
    End Sub
    Private Sub TextBoxSaveUserPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSaveUserPassword.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Dim e1 As New System.Windows.Forms.KeyEventArgs(Keys.F2)
            Call ButtonPanelSaveUserPassword_Click(sender, e1)
        End If
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        PanelSaveUserPassword.Visible = False
        Me.Enable_Disable_Controls(True)
        tbrGeneral.Enabled = True
        BtnBackward.Enabled = True
        BtnForward.Enabled = True
        TabBill.Enabled = True
        CheckBoxNetrate.Enabled = True
        TextBoxSaveUserPassword.Text = ""
        TextBoxUserPsw.Text = ""
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        PanelForCreditAccess.Visible = False
        ClearText()
        Enable_Disable_Controls(True)
        tbrGeneral.Enabled = True
    End Sub
    Private Sub TextBoxDispatchFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Call CompanyBranch_Help()
        End If
    End Sub
    Private Sub LabDispatchFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim eventArgs As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxDispatchFrom_KeyDown(sender, eventArgs)
    End Sub
    Private Sub TextBoxDispatchFrom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Private Sub ComboBoxSubType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSubType.SelectedIndexChanged

    End Sub

    Private Sub CmbState2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbState2.SelectedIndexChanged
        If CmbState2.Text.ToString = "" Then Exit Sub
        Dim State_Row() As DataRow = StateDS.Tables(0).Select("StateName='" & CmbState2.Text & "'")
        If State_Row.Length = 0 Then
            Exit Sub
        Else
            txtStateCode2.Text = State_Row(0).Item("StateCode")
        End If
    End Sub

    Private Sub CmbCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCity.SelectedIndexChanged

    End Sub

    Private Sub LabelCaption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    ' The caption's timer and cover, the "<" and ">" buttons, the tabs, the group boxes and the captions that have no
    ' help box (the key legend, the serial panel's product, pay mode, bill discount ledger, order ref date) do nothing.
    Private Sub TimerCaption_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerCaption.Tick

    End Sub

    Private Sub LabelCaptionCover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCaptionCover.Click

    End Sub

    ''' <summary>
    ''' "&lt;" and "&gt;" (Alt+B and Alt+F in the screen's key list) show the saved bill of this type before or after the one
    ''' shown, of those the bill help lists; on an empty screen "&lt;" shows the last one and "&gt;" the first.
    ''' </summary>
    Private Sub BtnBackward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackward.Click, BtnForward.Click
        If Optype = "New" Or Optype = "Edit" Then Exit Sub
        Dim Id As Long = SteppedId("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id", "Company_Id=@Company_Id and CBranch_Id=@CBranch_Id and Type=@Type", sender Is BtnForward, Val(TextboxBillNo.Tag),
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)},
            New WovenServ.SqlParameter With {.ParameterName = "@CBranch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Type", .DbType = WovenServ.DbType.String, .Value = InvoiceType})
        If Id <> 0 Then SalesBill_Help(Id)
    End Sub

    Private Sub TabBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBill.Click, tbOtherCharges.Click, GroupApprved.Enter, GroupBox2.Enter

    End Sub

    Private Sub Label105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label105.Click, Label108.Click, Label5.Click, LabelPayMode.Click, lblBillDisc.Click, lblstatus.Click

    End Sub

    ''' <summary>The close pictures of the stock and previous purchase rate panels.</summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        PnlStockDtls.Visible = False
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        PnlPurchaseRate.Visible = False
    End Sub

    ''' <summary>
    ''' The credit access panel's Click (or Enter in its password box), shown when a customer over its credit limit is
    ''' picked: the credit password of the user who holds credit access unlocks the bill; another is refused.
    ''' </summary>
    Private Sub ButtonCreditAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCreditAccess.Click
        If TextBoxUserPsw.Text = "" Then
            MsgBox("Please Enter the Password", MsgBoxStyle.Information, Me.Text)
            TextBoxUserPsw.Focus()
        ElseIf CreditAccess() Then
            MsgBox("Invalid Password", MsgBoxStyle.Information, Me.Text)
            TextBoxUserPsw.Text = ""
        Else
            PanelForCreditAccess.Visible = False
            Unlock_Bill()
            TextBoxUserPsw.Text = ""
            TextBoxBranch.Focus()
        End If
    End Sub

    ''' <summary>The bill unlocked again by a credit password (CreditAccess_PanelVisible locked it).</summary>
    Private Sub Unlock_Bill()
        Me.Enable_Disable_Controls(True)
        tbrGeneral.Enabled = True
        BtnBackward.Enabled = True
        BtnForward.Enabled = True
        TabBill.Enabled = True
        CheckBoxNetrate.Enabled = True
    End Sub
    Private Sub TextBoxUserPsw_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxUserPsw.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            Call ButtonCreditAccess_Click(sender, e)
        End If
    End Sub

    ''' <summary>The Alt keys of the toolbar's captions press its buttons, as FormCustomerMaster's keys do.</summary>
    Private Sub tbrGeneral_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrGeneral.KeyDown
        If Not e.Alt Then Exit Sub
        ' By position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search, 9 Print, 10 Excel.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.None, Keys.S, Keys.C, Keys.None, Keys.X, Keys.H, Keys.P, Keys.W}, e.KeyCode)
        If Index >= 0 AndAlso tbrGeneral.Buttons(Index).Visible Then tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
    End Sub

    ''' <summary>A caption's click opens the help of its box, as F2 in the box does.</summary>
    Private Sub Caption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label37.Click, LabelBank.Click, LabelBillNo.Click, LabelBranch.Click, LabelDeliveryToCode.Click, LabelDeliveryToName.Click, LabelDepart.Click, LabelName.Click, LabelReptBillNo.Click, LblWarehouse.Click, lblCurrency.Click, lblSalesLedger.Click, lblSalesMan.Click, lbltransname.Click
        Dim F2 As New KeyEventArgs(Keys.F2)
        If sender Is Label37 Then txtboxrepeat_KeyDown(txtboxrepeat, F2)
        If sender Is LabelReptBillNo Then txtboxrepeat_KeyDown(TextBoxReptBillNo, F2)
        If sender Is LabelBank Then TxtBank_KeyDown(TxtBank, F2)
        If sender Is LabelBillNo Then TextboxBillNo_KeyDown(TextboxBillNo, F2)
        If sender Is LabelBranch Then TextBoxBranch_KeyDown(TextBoxBranch, F2)
        If sender Is LabelDeliveryToCode Or sender Is LabelDeliveryToName Then TextBoxDeliveryToName_KeyDown(TextBoxDeliveryToName, F2)
        If sender Is LabelDepart Then TextBoxDepart_KeyDown(TextBoxDepart, F2)
        If sender Is LabelName Then TextBoxCustomerName_KeyDown(TextBoxCustomerName, F2)
        If sender Is LblWarehouse Then TxtWarehouse_KeyDown(TxtWarehouse, F2)
        If sender Is lblCurrency Then txtCurrency_KeyDown(txtCurrency, F2)
        If sender Is lblSalesLedger Then txtSalesLedger_KeyDown(txtSalesLedger, F2)
        If sender Is lblSalesMan Then txtSalesMan_KeyDown(txtSalesMan, F2)
        If sender Is lbltransname Then txtboxtransname_KeyDown(txtboxtransname, F2)
    End Sub

    ''' <summary>Emptying a help box drops what its help had picked (its Tag).</summary>
    Private Sub Choice_KeyUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBank.KeyUp, txtSalesMan.KeyUp, TextBoxDeliveryToName.KeyUp, TextBoxBranch.KeyUp, TextBoxBranch.TextChanged, txtCurrency.KeyUp, txtSalesLedger.KeyUp, TxtWarehouse.KeyUp, TextBoxCustomerName.KeyUp, TextboxBillNo.KeyUp, txtboxtransname.KeyUp, txtboxrepeat.KeyUp
        If Trim(CType(sender, TextBox).Text) = "" Then CType(sender, TextBox).Tag = ""
    End Sub

    ''' <summary>Bill numbers and the distance take digits only.</summary>
    Private Sub Whole_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextboxBillNo.KeyPress, txtboxrepeat.KeyPress, txtboxdistance.KeyPress
        e.Handled = New clsGblSearch().CheckNumber(sender.Text, 0, e)
    End Sub

    ' What is typed in these boxes is read as it stands when the bill is saved.
    Private Sub txtEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged, TextBoxSalesMan.TextChanged, txtboxtransname.TextChanged, txtboxtransname.Validated, txtboxtransid.TextChanged, txtboxvehicletype.SelectedIndexChanged, txtboxdistance.TextChanged, txtboxdocno.TextChanged, txtboxrepeat.TextChanged

    End Sub

    Private Sub TextBoxSalesMan_KeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSalesMan.KeyDown, TextBoxSalesMan.KeyUp, TextBoxBranch.KeyPress

    End Sub

    ''' <summary>Enter in a box of the e-way bill details moves on to the next one.</summary>
    Private Sub Eway_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtboxtransid.KeyDown, txtboxtransmode.KeyDown, txtboxvehicleno.KeyDown, txtboxdistance.KeyDown, txtboxdocno.KeyDown, Dtptrans.KeyDown
        If e.KeyCode = Keys.Return Then Me.SelectNextControl(CType(sender, Control), True, True, True, True)
    End Sub

    ''' <summary>
    ''' The transport mode marks (*) the e-way bill fields that the save asks for in that mode (ValidateEwayontransmode):
    ''' with none chosen the distance and transporter id, by Road the distance, vehicle no, vehicle type and date, by Rail
    ''' the distance, document no, transporter name and date.
    ''' </summary>
    Private Sub txtboxtransmode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtboxtransmode.SelectedIndexChanged
        Dim Mode As Integer = txtboxtransmode.SelectedIndex
        lbldis.Visible = Mode >= 0 And Mode <= 2
        Lbltid.Visible = Mode = 0
        lblvehi.Visible = Mode = 1
        lblv.Visible = Mode = 1
        lbltdno.Visible = Mode = 2
        lbltn.Visible = Mode = 2
        lbltdate.Visible = Mode = 1 Or Mode = 2
    End Sub

    Private Sub txtboxvehicleno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtboxvehicleno.TextChanged
        txtboxvehicleno.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>The transporter of the e-way bill: its name and GSTIN (the transporter id).</summary>
    Private Sub txtboxtransname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtboxtransname.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_TransporterType = New clsGblSearch().ELMEVEX_TransporterHelp(Trim(txtboxtransname.Text))
        If Not GetId.Ret Then Exit Sub
        txtboxtransname.Text = Trim(GetId.Transport_Name)
        txtboxtransname.Tag = GetId.Trans_Id
        txtboxtransid.Text = Trim(GetId.GSTIN)
    End Sub

    ''' <summary>The bill's bank: a ledger of the company (its name, IFSC and account the print shows), as the sales ledger is picked.</summary>
    Private Sub TxtBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBank.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TxtBank.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
        If Not GetId.Ret Then Exit Sub
        TxtBank.Text = Trim(GetId.Customer_Name)
        TxtBank.Tag = Val(GetId.Customer_Id)
    End Sub

    ''' <summary>The salesman: an active user marked as salesman.</summary>
    Private Sub txtSalesMan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesMan.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_UserType = New clsGblSearch().ELMEVEX_UserHelp(Trim(txtSalesMan.Text), "and SalesMan = 'Y' and  User_Active='Y'")
        If Not GetId.Ret Then Exit Sub
        txtSalesMan.Text = Trim(GetId.User_Name)
        txtSalesMan.Tag = GetId.User_Id
    End Sub

    ''' <summary>Delivery to: a consignee of the bill's customer.</summary>
    Private Sub TextBoxDeliveryToName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDeliveryToName.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_ConsigneeType = New clsGblSearch().ELMEVEX_ConsigneeHelp(Trim(TextBoxDeliveryToName.Text), " and CO.Customer_Id=" & Val(TextBoxCustomerName.Tag))
        If Not GetId.Ret Then Exit Sub
        TextBoxDeliveryToName.Text = Trim(GetId.Consignee_Name)
        TextBoxDeliveryToName.Tag = GetId.Consignee_Id
        TextBoxDeliveryToCode.Text = GetId.Consignee_Code
        TextBoxDeliveryToCode.Tag = GetId.Consignee_Id
    End Sub

    Private Sub TextBoxDepart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxDepart.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_UOMType = New clsGblSearch().ELMEVEX_DEPARTMENTHelp(Trim(TextBoxDepart.Text))
        If Not GetId.Ret Then Exit Sub
        TextBoxDepart.Text = Trim(GetId.UOM_Description)
        TextBoxDepart.Tag = GetId.UOM_Id
    End Sub

    ''' <summary>
    ''' Ship To: a branch of the bill's customer, with its contact, its distance for the e-way bill and its state code
    ''' (kept in the contact number's Tag, where validate_EinvEwb reads it), as the delivery challan's branch help gives them.
    ''' </summary>
    Private Sub TextBoxBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranch.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        If Val(TextBoxCustomerName.Tag) = 0 Then
            MsgBox("Please Select Ledger", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Dim GetId As clsGblSearch.ELMEVEX_BranchType = New clsGblSearch().ELMEVEX_BranchHelp(Trim(TextBoxBranch.Text), " And TBM.Customer_Id = " & Val(TextBoxCustomerName.Tag))
        If Not GetId.Ret Then Exit Sub
        TextBoxBranch.Text = Trim(GetId.Branch_Name)
        TextBoxBranch.Tag = GetId.Branch_Id
        txtContactPerson.Text = Trim(GetId.Contact_Person)
        txtContactNo.Text = Trim(GetId.Phone)
        txtContactNo.Tag = Trim(GetId.StateCode)
        txtboxdistance.Text = Val(GetId.Distance)
    End Sub

    ''' <summary>The bill's currency and its exchange rate.</summary>
    Private Sub txtCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or (Optype <> "New" And Optype <> "Edit") Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_CurrencyType = New clsGblSearch().ELMEVEX_CurrencyHelp(Trim(txtCurrency.Text), " and Active='1'")
        If Not GetId.Ret Then Exit Sub
        txtCurrency.Text = Trim(GetId.Currency)
        txtCurrency.Tag = GetId.CurrencyId
        txtExRate.Text = Format(GetId.EXCHANGE_RATE, "0.00")
    End Sub

    ''' <summary>
    ''' Repeat Sales Bill: in a new bill, a saved bill of this company, branch and type is picked, and Retrive_Repeat_Edit
    ''' brings its customer and lines into the new bill.
    ''' </summary>
    Private Sub txtboxrepeat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtboxrepeat.KeyDown, TextBoxReptBillNo.KeyDown
        If (e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Return) Or Optype <> "New" Then Exit Sub
        Dim GetId As clsGblSearch.ELMEVEX_SalesBillType = New clsGblSearch().ELMEVEX_SalesBillHelp(Trim(CType(sender, TextBox).Text), " and SBH.Company_Id=" & Val(gblCompDet.CompanyId) &
            " and SBH.CBranch_Id=" & Val(gblBranchId) & " and SBH.Type='" & Replace(InvoiceType, "'", "''") & "'", True)
        If Not GetId.Ret Then Exit Sub
        CType(sender, TextBox).Text = GetId.Sales_Bill_No
        txtboxrepeat.Tag = GetId.Sales_Bill_Id
        Retrive_Repeat_Edit()
        GridCalculation(1)
    End Sub

    Private Sub GridDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyPressEvent) Handles GridDetails.KeyPressEvent

    End Sub


End Class
End Namespace
