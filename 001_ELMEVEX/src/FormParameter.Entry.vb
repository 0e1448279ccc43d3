' Edits the parameter row of one company and branch. Load sets the login company and branch, then
' calls Parameter_Retrieve, which reads the row through RetParameters into ParamDt and fills the
' boxes. Picking another company clears the branch and retrieves again, and picking a branch also
' retrieves again. Save copies ParamDt, overwrites only the columns this screen edits, sends the
' row through ParameterSave and re-reads it when the reply is a positive number. The ledger boxes
' keep the chosen ledger id in Tag and are listed once in LedgerBoxes, which both retrieve and
' save walk.
Namespace ELMEVEX
Partial Public Class FormParameter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters row of the chosen company and branch as RetParameters gives it (a branch without a row of its own
    ''' starts from the company's row, Branch_ID 0). Save sends it whole, with the values the screen shows, so the
    ''' parameters the screen does not show keep theirs.
    ''' </summary>
    Dim ParamDt As DataTable

    Private Sub FormParameter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Parameter_Retrieve reads TextboxCompanyName.Tag and TextBoxbranch.Tag, so both are set
        ' before it runs.
        Company_Retrieve(Val(gblCompId))
        TextBoxbranch.Text = Trim(gblBranchDet.Branch_Name)
        TextBoxbranch.Tag = Val(gblBranchId)
        Parameter_Retrieve()
    End Sub

    Private Sub FormParameter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>The ledger boxes and the columns of their ledger ids (RetParameters gives each name under the column's name without "_Id").</summary>
    Private Function LedgerBoxes() As Dictionary(Of TextBox, String)
        Return New Dictionary(Of TextBox, String) From {{txtSalesLedger, "Sales_Ledger_Id"}, {txtPurchaseLedger, "Purchase_Ledger_Id"},
            {txtRounoffLedger, "RoundOff_Ledger_Id"}, {txtpurchasediscountledger, "Purchase_Discount_Ledger_Id"}, {txtsalesdiscountledger, "Sales_Discount_Ledger_Id"}}
    End Function

    Private Sub Parameter_Retrieve()
        Dim Ds As DataSet
        ' ParamDt is cleared first so a failed or empty read leaves no row of the previous company
        ' or branch behind. Save then builds a fresh one-row table instead.
        ParamDt = Nothing
        Try
            Ds = GetDataSet(New WovenServ.WovenService().RetParameters(Val(TextboxCompanyName.Tag), Val(TextBoxbranch.Tag)).OuterXml, "")
            If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0 Then ParamDt = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' P returns an empty string when there is no row or no such column. A missing value
        ' therefore shows as an empty box or an unchecked box, and reads as 0 through Val.
        Dim P = Function(Name As String) As String
                    If ParamDt Is Nothing OrElse Not ParamDt.Columns.Contains(Name) Then Return ""
                    Return Trim(ParamDt.Rows(0)(Name).ToString)
                End Function
        TextBoxinvoicecopies.Text = P("Invoice_No_Of_Copies")
        ' A value other than C or B leaves both voucher-number options unchecked. Save then writes
        ' B, because it tests only rbVouchNoComp.
        rbVouchNoComp.Checked = (P("VoucherNo_Against") = "C")
        rbVouchNoBranch.Checked = (P("VoucherNo_Against") = "B")
        ' Setting Checked here raises ChkCusUpdate_CheckedChanged whenever the value changes, so
        ' the days box is enabled or disabled to match the loaded value.
        ChkCusUpdate.Checked = (P("ColdCallCusAutoStatusUpdate") = "Y")
        txtColdCallCusAutoStatusUpdateDays.Text = P("ColdCallCusAutoStatusUpdateDays")
        CkVatLedgerReq.Checked = (P("VatLedAuto") = "Y")
        ChckPDCAlert.Checked = (P("alertPDC") = "Y")
        For Each Ledger In LedgerBoxes()
            ' The id goes to Tag through Val, so an absent id becomes 0. The name is read from the
            ' same column name without "_Id", e.g. RoundOff_Ledger_Id gives RoundOff_Ledger.
            Ledger.Key.Tag = Val(P(Ledger.Value))
            Ledger.Key.Text = P(Ledger.Value.Replace("_Id", ""))
        Next
    End Sub

    Private Sub Save()
        If Validate_ToSave() = False Then Exit Sub
        Dim Dt As DataTable
        ' A copy is edited rather than ParamDt itself, so a failed save leaves ParamDt as
        ' retrieved. The columns this screen does not edit travel back unchanged.
        If ParamDt Is Nothing Then
            Dt = New DataTable
            Dt.Rows.Add(Dt.NewRow)
        Else
            Dt = ParamDt.Copy
        End If
        Dt.TableName = "ELMEVEX_PARAMETERS_MST"
        Dim SetValue = Sub(Name As String, Value As Object)
                           ' A column absent from the row is added before its value is set. A
                           ' table built from nothing therefore ends with exactly the columns set
                           ' below, and Rows(0) exists in both cases.
                           If Not Dt.Columns.Contains(Name) Then Dt.Columns.Add(Name)
                           Dt.Rows(0)(Name) = Value
                       End Sub
        ' Company and branch come from the boxes' Tags, so saving after New without picking either
        ' sends 0 for them.
        SetValue("Company_Id", Val(TextboxCompanyName.Tag))
        SetValue("Branch_ID", Val(TextBoxbranch.Tag))
        SetValue("Invoice_No_Of_Copies", Val(TextBoxinvoicecopies.Text))
        SetValue("VoucherNo_Against", IIf(rbVouchNoComp.Checked, "C", "B"))
        SetValue("ColdCallCusAutoStatusUpdate", IIf(ChkCusUpdate.Checked, "Y", "N"))
        SetValue("ColdCallCusAutoStatusUpdateDays", Val(txtColdCallCusAutoStatusUpdateDays.Text))
        SetValue("VatLedAuto", IIf(CkVatLedgerReq.Checked, "Y", "N"))
        SetValue("alertPDC", IIf(ChckPDCAlert.Checked, "Y", "N"))
        For Each Ledger In LedgerBoxes()
            ' Ledger ids come from the Tags. A ledger box emptied by the user has Tag "" and saves
            ' 0.
            SetValue(Ledger.Value, Val(Ledger.Key.Tag))
        Next
        ' The row of this company and branch is stored anew (db/ops/ParameterSave.sql drops the old one).
        SetValue("OpType", "New")
        Dim Ds As New DataSet("ELMEVEX_PARAMETERS_MST")
        Ds.Tables.Add(Dt)
        Dim Status As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Status = New WovenServ.WovenService().ParameterSave(GetXMLDoc(Ds), Nothing, Nothing)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        ' A reply that reads as a number above 0 counts as saved, and the row is read again so the
        ' screen shows what the server stored. Any other reply is shown as the error text.
        If Val(Status) > 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Parameter_Retrieve()
        Else
            MsgBox(Status, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' New clears both choices and retrieves with ids 0 and 0. The boxes then show
                ' whatever RetParameters returns for those ids, or blanks when it returns no row.
                TextboxCompanyName.Text = "" : TextboxCompanyName.Tag = ""
                TextBoxbranch.Text = "" : TextBoxbranch.Tag = ""
                Parameter_Retrieve()
                TextboxCompanyName.Focus()
            Case "Save"
                Save()
            Case "Exit"
                Me.Close()
            Case "Help"
                If Company_Help() Then
                    ' A new company clears the branch. Val("") then gives 0, so the company-level
                    ' row with Branch_ID 0 is read.
                    TextBoxbranch.Text = "" : TextBoxbranch.Tag = ""
                    Parameter_Retrieve()
                End If
        End Select
    End Sub

    Private Sub TextboxCompanyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxCompanyName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If Company_Help() Then
                TextBoxbranch.Text = "" : TextBoxbranch.Tag = ""
                Parameter_Retrieve()
            End If
        End If
    End Sub

    Private Sub TextBoxbranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxbranch.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' The branch help lists only branches of the company in TextboxCompanyName.Tag, which is 0
        ' when no company is picked.
        Dim Branch As clsGblSearch.ELMEVEX_CompanyBranchType = New clsGblSearch().ELMEVEX_CompanyBranchTypeHelp(Trim(TextBoxbranch.Text), " and TCM.Company_Id = " & Val(TextboxCompanyName.Tag))
        If Branch.Ret Then
            TextBoxbranch.Text = Trim(Branch.Branch_Name)
            TextBoxbranch.Tag = Val(Branch.Branch_Id)
            Parameter_Retrieve()
        End If
    End Sub

    Private Sub Ledger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesLedger.KeyDown, txtPurchaseLedger.KeyDown, txtRounoffLedger.KeyDown, txtpurchasediscountledger.KeyDown, txtsalesdiscountledger.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        Dim Box As TextBox = CType(sender, TextBox)
        ' One handler serves all five ledger boxes through sender. The help lists ledgers of the
        ' chosen company or common ones, with no group filter.
        Dim Ledger As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(Box.Text), " and (tc.Company_Id =" & Val(TextboxCompanyName.Tag) & " or tc.Common=1)", "")
        If Ledger.Ret Then
            Box.Text = Trim(Ledger.Customer_Name)
            Box.Tag = Val(Ledger.Customer_Id)
        End If
    End Sub

    ' A caption opens its box's help, as F2 in the box does.
    Private Sub Caption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCompanyName.Click, lblBranch.Click, Label7.Click, Label8.Click, LbRoundoff.Click, LbPuchaseDiscount.Click, Lbsalesdiscount.Click
        Dim F2 As New KeyEventArgs(Keys.F2)
        If sender Is LabelCompanyName Then
            TextboxCompanyName_KeyDown(TextboxCompanyName, F2)
        ElseIf sender Is lblBranch Then
            TextBoxbranch_KeyDown(TextBoxbranch, F2)
        Else
            ' The dictionary maps each ledger caption to its box. That box is passed as sender, so
            ' Ledger_KeyDown fills it. Every caption in this handler's Handles list other than
            ' company and branch is a key, so the lookup always finds the sender.
            Ledger_KeyDown(New Dictionary(Of Object, TextBox) From {{Label7, txtSalesLedger}, {Label8, txtPurchaseLedger}, {LbRoundoff, txtRounoffLedger},
                {LbPuchaseDiscount, txtpurchasediscountledger}, {Lbsalesdiscount, txtsalesdiscountledger}}(sender), F2)
        End If
    End Sub

    ' The days are asked for only while the auto status update is ticked.
    Private Sub ChkCusUpdate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCusUpdate.CheckedChanged
        txtColdCallCusAutoStatusUpdateDays.Enabled = ChkCusUpdate.Checked
    End Sub

    Private Sub Whole_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxinvoicecopies.KeyPress, txtColdCallCusAutoStatusUpdateDays.KeyPress
        ' e.Handled takes CheckNumber's answer for the box's current text, and a True answer drops
        ' the keystroke.
        e.Handled = New clsGblSearch().CheckNumber(CType(sender, TextBox).Text, 0, e)
    End Sub

    ' Alt + the underlined letter presses the toolbar's button (New, Save, Exit, Search); Enter moves on, except in the boxes whose help it opens.
    Private Sub FormParameter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt = False Then
            ' Enter stays in the company, branch and ledger boxes, where their own KeyDown opens
            ' the help instead.
            If e.KeyCode = Keys.Enter AndAlso Not (TextboxCompanyName.Focused Or TextBoxbranch.Focused Or LedgerBoxes().Keys.Any(Function(Box) Box.Focused)) Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        ' The position of the letter in this array is the toolbar button's index, and a hidden
        ' button is not pressed.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.S, Keys.X, Keys.H}, e.KeyCode)
        If Index >= 0 AndAlso tbrGeneral.Buttons(Index).Visible Then tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
    End Sub

    ' The form sees the toolbar's keys first (KeyPreview), and gives them to the toolbar's buttons.
    Private Sub tbrGeneral_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbrGeneral.KeyDown

    End Sub

    Private Sub TabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click, TabPage3.Click

    End Sub

    Private Sub TextBoxbranch_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxbranch.SizeChanged

    End Sub

    ' A box emptied by the user holds no choice any more.
    Private Sub Choice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxCompanyName.KeyUp, TextBoxbranch.KeyUp, txtSalesLedger.KeyUp, txtPurchaseLedger.KeyUp, txtRounoffLedger.KeyUp, txtpurchasediscountledger.KeyUp, txtsalesdiscountledger.KeyUp
        ' Tag "" reads as 0 through Val in Save and in the help filters that use these ids.
        If Trim(CType(sender, TextBox).Text) = "" Then CType(sender, TextBox).Tag = ""
    End Sub
End Class
End Namespace
