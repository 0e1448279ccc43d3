' Handles the proforma invoice form's events: lookups for department and warehouse, recalculating
' totals when the line grid, bill discount or round-off changes, switching the grid between direct
' product entry and delivery-challan entry, setting up a new document for the current user, and
' unlocking the form with a credit-access password. Most edit events end in GridCalculation(1), so
' every total on screen comes from that one routine. CheckType, Optype, the user and branch
' globals and the COL* column indexes are shared state read across these handlers. The credit
' panel must be passed through ButtonCreditAccess_Click_1 before Enable_Disable_Controls(True)
' re-enables entry.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web
Imports System.Math
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

    Private WithEvents TextboxQuotationNo As System.Windows.Forms.TextBox
    Private WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The line-item spreadsheet; rows start at 1, and every cell access first sets Row and Col and
    ''' then reads or writes Text, Value or CellTag.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Private WithEvents TextBoxCustomerName As System.Windows.Forms.TextBox
    Private WithEvents TextBoxSalesMan As System.Windows.Forms.TextBox
    Private WithEvents TextCusBranch As System.Windows.Forms.TextBox
    Private WithEvents TextBoxDepart As System.Windows.Forms.TextBox
    Private WithEvents txtRoundOff As System.Windows.Forms.TextBox
    Private WithEvents TxtPaymentDetails As System.Windows.Forms.TextBox
    Private WithEvents txtBillDisc As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Opens the shared department search, seeded with the trimmed box text, and copies back the
    ''' chosen description only when the search reports success through Ret; strFields is always
    ''' sent empty.
    ''' </summary>
    Private Sub DEPARTMENT_Help()
        Dim strFields As String = ""
        Dim Retstr As New clsGblSearch
        Dim RetBol As New clsGblSearch.ELMEVEX_UOMType
        Try
            RetBol = Retstr.ELMEVEX_DEPARTMENTHelp(Trim(TextBoxDepart.Text), strFields)
            If RetBol.Ret Then
                TextBoxDepart.Text = Trim(RetBol.UOM_Description)
            End If
        Catch ex As Exception
            ' A failed lookup leaves the box text unchanged and only shows a warning.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Enter and F2 both open the department lookup, so the user can type a partial name and
    ''' confirm it.
    ''' </summary>
    Private Sub TextBoxDepart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            DEPARTMENT_Help()
        End If
    End Sub

    ''' <summary>
    ''' Other charges are worked out first so that the following full recalculation includes them in
    ''' the totals.
    ''' </summary>
    Private Sub GridOtherCharges_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent)
        GridCalc_Other()
        GridCalculation(1)
    End Sub

    Private Sub cmbRoundOff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        GridCalculation(1)
    End Sub

    Private Sub txtRoundOff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim RetBol As New clsGblSearch
        ' The "0.00" placeholder is cleared before the keystroke is checked, so typing replaces it
        ' instead of adding to it.
        If txtRoundOff.Text = "0.00" Then
            txtRoundOff.Text = ""
        End If
        ' CheckNumber is given the current text, 2 and the key event; its result becomes e.Handled
        ' and so decides whether the keystroke is dropped.
        e.Handled = RetBol.CheckNumber(txtRoundOff.Text, 2, e)
    End Sub
    Private Sub txtRoundOff_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        GridCalculation(1)
    End Sub

    ''' <summary>
    ''' Indexes 1 and 2 both show the payment-details label and box, empty the box and move focus
    ''' into it; any other index, including -1, hides them.
    ''' </summary>
    Private Sub CmbPaymentMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CmbPaymentMode.SelectedIndex = 1 Then

            LblPaydetails.Visible = True
            TxtPaymentDetails.Visible = True
            Lbpaymentdetails.Visible = True
            TxtPaymentDetails.Visible = True
            TxtPaymentDetails.Text = ""
            TxtPaymentDetails.Focus()
        ElseIf CmbPaymentMode.SelectedIndex = 2 Then
            LblPaydetails.Visible = True
            TxtPaymentDetails.Visible = True
            Lbpaymentdetails.Visible = True
            TxtPaymentDetails.Text = ""
            TxtPaymentDetails.Focus()
        Else
            LblPaydetails.Visible = False
            TxtPaymentDetails.Visible = False
            Lbpaymentdetails.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Index 0 hides the DC No column and allows loading from a quotation; any other index shows
    ''' the column and blocks quotation loading. Either way the grid is cut to 0 rows and grown back
    ''' to 1, which discards every line already entered.
    ''' </summary>
    Private Sub ComboBoxInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.ComboBoxInvoice.SelectedIndex = 0 Then
            Me.CBFromQuotation.Enabled = True
            Me.GridDetails.Col = COLDCNo
            Me.GridDetails.ColHidden = True
            Me.GridDetails.MaxRows = 0

            Me.GridDetails.MaxRows = 1
        Else
            Me.GridDetails.Col = COLDCNo
            Me.CBFromQuotation.Enabled = False
            Me.GridDetails.ColHidden = False
            Me.GridDetails.MaxRows = 0

            Me.GridDetails.MaxRows = 1
        End If
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        Warehouse_Help()
    End Sub
    ''' <summary>
    ''' After the lookup, focus moves on to the invoice-type combo, which sets the order of data
    ''' entry.
    ''' </summary>
    Private Sub TxtWarehouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtWarehouse.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Warehouse_Help()
            ComboBoxInvoice.Focus()
        End If
    End Sub
    ''' <summary>
    ''' When the box has been emptied, the Tag holding the chosen warehouse's key is cleared as
    ''' well, so a stale key cannot remain behind a blank name.
    ''' </summary>
    Private Sub TxtWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If TxtWarehouse.Text = String.Empty Then
            TxtWarehouse.Text = String.Empty
            TxtWarehouse.Tag = String.Empty
        End If
    End Sub
    Private Sub Label18_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CheckBoxRoundoff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Unchecking round-off forces the amount to 0; the totals are recalculated whether the box
        ' is checked or not.
        If CheckBoxRoundoff.Checked = False Then
            txtRoundOff.Text = 0
        End If
        GridCalculation(1)
    End Sub

    ''' <summary>
    ''' Runs only when CheckType is "DefaultNew": clears the form, enables entry, fills in the
    ''' logged-in branch and user flags, sets Optype to "New" and loads the default warehouse and
    ''' currency.
    ''' </summary>
    Private Sub CheckdefaultNewmode()
        If CheckType = "DefaultNew" Then
            ClearText()
            Enable_Disable_Controls(True)
            TextBoxBranch.Text = gblBranchDet.Branch_Name
            TextBoxBranch.Tag = gblBranchId
            TextboxQuotationNo.Enabled = False

            TextBoxCustomerName.Focus()
            Optype = "New"
            WarehouseInitial()
            ToolbarWhenAdd(tbrGeneral)
            Special_User = gblUserDet.Special_User
            User_Active = gblUserDet.User_Active
            SalesMan = gblUserDet.SalesMan
            ' When SalesManTrack is "N" the salesman controls are hidden entirely.
            If Trim(SalesManTrack) = "N" Then
                LabelSalesMan.Visible = False
                LblCompSalesman.Visible = False
                TextBoxSalesMan.Visible = False
            End If
            ' A user who is not special is fixed as the salesman, with their name in Text and
            ' their numeric id in Tag, and cannot change it; a special user may pick any salesman.
            If Trim(Special_User) = "Y" Then
                LabelSalesMan.Enabled = True
            Else
                LabelSalesMan.Enabled = False
                TextBoxSalesMan.Text = gblUserDet.strUserName
                TextBoxSalesMan.Tag = Val(gblUserDet.User_Id)
                TextBoxSalesMan.Enabled = False
            End If
            If Trim(gblUserDet.Special_User) = "Y" Then
                LabelSalesMan.Enabled = True
                TextBoxSalesMan.Enabled = True
            End If
            TextBoxBranch.Text = gblBranchDet.Branch_Name
            TextBoxBranch.Tag = gblBranchId
            CurrencyInitial()

            TextBoxCustomerName.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Leaving a row recalculates starting from that row instead of from row 1.
    ''' </summary>
    Private Sub GridDetails_LeaveRow(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_LeaveRowEvent)
        GridCalculation(GridDetails.ActiveRow)
    End Sub

    Private Sub PnlPurchaseRate_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
    Private Sub Labelinvoice43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBoxInvoice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            GridFocus()

        End If
    End Sub
    ''' <summary>
    ''' Puts the cursor in the first editable column for the invoice type: Product for index 0, DC
    ''' No for index 1, and no move for any other index. When Prd_First_Row_Focus is "Y" the target
    ''' is row 1, otherwise it is the last row (MaxRows).
    ''' </summary>
    Private Sub GridFocus()
        Dim intCnt1 As Long
        Dim intCnt As Integer
        If Prd_First_Row_Focus = "Y" Then
            intCnt = 1
            If ComboBoxInvoice.SelectedIndex = 0 Then
                GridDetails.SetActiveCell(COLProduct, intCnt)
                GridDetails.Focus()
            ElseIf ComboBoxInvoice.SelectedIndex = 1 Then
                GridDetails.SetActiveCell(COLDCNo, intCnt)
                GridDetails.Focus()
            End If
        Else
            Dim GrdRow As Integer
            GrdRow = 1
            If ComboBoxInvoice.SelectedIndex = 0 Then
                GridDetails.SetActiveCell(COLProduct, GridDetails.MaxRows)
                GridDetails.Focus()
            ElseIf ComboBoxInvoice.SelectedIndex = 1 Then
                GridDetails.SetActiveCell(COLDCNo, GridDetails.MaxRows)
                GridDetails.Focus()
            End If
        End If
    End Sub
    Private Sub GroupBoxHeader_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FormProformaInvoice_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Same placeholder clearing and two-decimal key check as the round-off box.
    ''' </summary>
    Private Sub txtBillDisc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim RetBol As New clsGblSearch
        If txtBillDisc.Text = "0.00" Then
            txtBillDisc.Text = ""
        End If
        e.Handled = RetBol.CheckNumber(txtBillDisc.Text, 2, e)
    End Sub

    Private Sub txtBillDisc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GridCalculation(1)
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub GridDetails_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyPressEvent)

    End Sub
    ''' <summary>
    ''' For delivery-challan invoices only, blanks every row that is selected (COLSel not zero) and
    ''' whose DC No equals transNo: its selection flag is set to 0 and the text and tags of the
    ''' item, rate, tax, amount and duty-ledger columns are cleared. getId is also reset, once for
    ''' each row that matches.
    ''' </summary>
    Private Sub Duplicate_Validate_Clear(ByVal transNo)

        Dim intCnt As Integer
        With GridDetails
            For intCnt = 1 To .MaxRows
                .Row = intCnt
                .Col = COLSel
                If Val(.Value) <> 0 Then

                    If ComboBoxInvoice.SelectedIndex = 1 Then
                        .Col = COLDCNo
                        ' The compare uses the trimmed cell text, so spaces around the DC No in
                        ' the grid do not stop a match.
                        If Trim(.Text) = transNo Then
                            .CellTag = ""

                            .Col = COLDCNo
                            .Text = ""
                            .CellTag = ""
                            .Col = COLProduct
                            .Text = ""
                            .CellTag = ""
                            .Col = COLSel
                            .Text = Val(0)
                            .Col = COLItemCode
                            .Text = ""
                            .CellTag = ""
                            .Col = COLUnit
                            .Text = ""
                            .CellTag = ""
                            .Col = COLDisper
                            .Text = ""
                            .Col = COLRate
                            .Text = ""
                            .CellTag = ""
                            .Col = COLDisAmt
                            .Text = ""
                            .CellTag = ""
                            .Col = COLDisper
                            .Text = ""
                            .CellTag = ""
                            .Col = COLHSNCode
                            .Text = ""
                            .CellTag = ""
                            .Col = COLOtherDesc
                            .Text = ""
                            .CellTag = ""
                            .Col = COLQUANTITY
                            .Text = ""
                            .CellTag = ""
                            .Col = COLCategory
                            .Text = ""
                            .CellTag = ""
                            .Col = COLBrand
                            .Text = ""
                            .CellTag = ""
                            .Col = COLCGSTDesc
                            .Text = ""
                            .CellTag = ""
                            .Col = COLCGSTPer
                            .Text = ""
                            .CellTag = ""
                            .Col = COLSGSTDesc
                            .Text = ""
                            .CellTag = ""
                            .Col = COLSGSTPer
                            .Text = ""
                            .CellTag = ""
                            .Col = COLIGSTDesc
                            .Text = ""
                            .CellTag = ""
                            .Col = COLIGSTPer
                            .Text = ""
                            .CellTag = ""
                            .Col = COLAMOUNT
                            .Text = ""
                            .CellTag = ""
                            .Col = COLGSTPer
                            .Text = ""
                            .CellTag = ""
                            .Col = COLDutyLedger
                            .Text = ""
                            .CellTag = ""
                            .Col = COLDutyPer
                            getId = ""
                        End If
                    End If

                End If

            Next
        End With
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    ''' <summary>
    ''' Finds the first user with Credit_Access 'Y' and looks for a row where that user's code and
    ''' the typed password match Credit_Password. It returns False when the result data set holds
    ''' exactly one table and True when it holds any other number; the caller treats True as an
    ''' invalid password.
    ''' </summary>
    Private Function CreditAccess() As Boolean
        Try
            Dim strSQL As String
            Dim strQuery As String
            Dim oBookingsvr As New WovenServ.WovenService
            oBookingsvr = New WovenServ.WovenService
            Dim oParmStatus As New WovenServ.SqlParameter
            Dim oParmUserCode As New WovenServ.SqlParameter
            Dim UserCode As String = ""
            Dim password As String = ""
            Dim UserDs As DataSet
            Dim strUserDs As String
            Dim Flag As Boolean = False

            strSQL = "Select User_Id,User_Code,User_Name,Password from Elmevex_User_Mst where Credit_Access='Y' "
            strUserDs = oBookingsvr.ExecuteQuery(strSQL.ToString).OuterXml
            UserDs = GetDataSet(strUserDs, "")
            ' Rows(0) throws when no user has credit access; the catch shows the message and the
            ' function then returns True.
            UserCode = UserDs.Tables(0).Rows(0).Item("User_Code")
            oParmUserCode.ParameterName = "@UserCode"
            oParmUserCode.DbType = WovenServ.DbType.String
            oParmUserCode.Value = UserCode

            password = Trim(TextBoxUserPsw.Text)
            oParmStatus.ParameterName = "@Password"
            oParmStatus.DbType = WovenServ.DbType.String
            oParmStatus.Value = password


            ' The user code and password are sent as parameters rather than joined into the SQL
            ' text.
            strQuery = "Select User_Id,User_Code,Password,Credit_Password from ELMEVEX_USER_MST " _
                    & "where User_Code =@UserCode And Credit_Password=@Password"
            Dim strDs2 As String = oBookingsvr.FillDatasetFromQuery(strQuery, {oParmUserCode, oParmStatus}).OuterXml
            Dim credit As DataSet = GetDataSet(strDs2, "")
            ' The service returns failures as an "Error" table, which is turned into an exception
            ' here so that its message is shown.
            If credit.Tables.Contains("Error") Then Throw New Exception(credit.Tables("Error").Rows(0)("Message").ToString)
            If credit.Tables.Count = 1 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' Reached only after an exception, so any failure counts as a rejected password for the
        ' caller.
        Return True
    End Function


    Private Sub TextBoxUserPsw_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub TextBoxCustomerName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' An empty password is refused before any query runs. On success the credit panel is hidden,
    ''' entry is re-enabled, the box is cleared and focus goes to the customer branch.
    ''' </summary>
    Private Sub ButtonCreditAccess_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TextBoxUserPsw.Text = "" Then
            MsgBox("Please Enter the Password", MsgBoxStyle.Information, Me.Text)
            TextBoxUserPsw.Focus()
            Exit Sub
        End If

        If CreditAccess() Then
            MsgBox("Invalid Password", MsgBoxStyle.Information, Me.Text)
            TextBoxUserPsw.Text = ""
            Exit Sub
        Else
            PanelForCreditAccess.Visible = False
            Enable_Disable_Controls(True)
            TextBoxUserPsw.Text = ""
            TextCusBranch.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter or F2 in the password box acts like clicking the credit-access button; the new
    ''' KeyEventArgs is only passed along as the event argument.
    ''' </summary>
    Private Sub TextBoxUserPsw_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim e1 As New KeyEventArgs(Keys.F2)
            ButtonCreditAccess_Click_1(sender, e1)
        End If
    End Sub
    ''' <summary>
    ''' Focus is pulled back to the password box on every repaint, so while the panel is visible
    ''' typing always goes into it.
    ''' </summary>
    Private Sub PanelForCreditAccess_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        TextBoxUserPsw.Focus()
    End Sub
    Private Sub Label37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
End Namespace
