' Sets up the supplier side of the order screen and reacts to keys on it. Load reads this
' company's and branch's settings into form fields, binds the state list, and then calls Init for
' the idle screen. The supplier help works only while Optype is "New" or "Edit". It copies the
' chosen ledger's ids, registration, state and local or import choice into the header, then
' recalculates from row 1. In the lines grid, Enter or F2 goes to GridHelp, and every key
' recalculates the active row.
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The company's settings this screen reads, the states for the place of supply, then the idle
    ''' screen.
    ''' </summary>
    Private Sub FormPurchaseOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        WriteTaxLedgers()
        ' Each setting is read once per load, for the current company and branch.
        ' ProductCodeRequired is only trimmed, while the settings after it are also upper-cased.
        ProductCodeRequired = Trim(gblParameterValue("ProductCodeRequired", gblCompDet.CompanyId, gblBranchId))
        AutoRoundOff_Reqd = UCase(Trim(gblParameterValue("AutoRoundOff_Reqd", gblCompDet.CompanyId, gblBranchId)))
        threedigit_req_in_PI_rate = UCase(Trim(gblParameterValue("threedigit_req_in_PI_rate", gblCompDet.CompanyId, gblBranchId)))
        DefaultNewmode = UCase(Trim(gblParameterValue("DefaultNewmode", gblCompDet.CompanyId, gblBranchId)))
        ' DupProduct is reduced to exactly "Y" or "N": a blank or any value other than y or Y
        ' becomes "N".
        DupProduct = IIf(UCase(Trim(gblParameterValue("DupProduct", gblCompDet.CompanyId, gblBranchId))) = "Y", "Y", "N")
        VatLedAuto = UCase(Trim(gblParameterValue("VatLedAuto", gblCompDet.CompanyId, gblBranchId)))
        ' The empty array passes no query parameters. If no dataset or table comes back, the combo
        ' stays unbound, and the supplier help then skips the state because the combo has no
        ' items.
        StateDS = ModMain.FillDatasetFromQuery("select StateId,StateName,StateCode from StateMst order by StateName", {})
        If StateDS IsNot Nothing AndAlso StateDS.Tables.Count > 0 Then
            CmbState.DisplayMember = "StateName" : CmbState.ValueMember = "StateId" : CmbState.DataSource = StateDS.Tables(0)
        End If
        ' Init runs only after every setting and the state list are loaded.
        Init()
    End Sub

    Private Sub FormPurchaseOrder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Text)
    End Sub

    Private Sub FormPurchaseOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through Close, so FormClosing and Esc_FormClosing still run.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormPurchaseOrder_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Maximizing leaves the border as it was; only Minimized and Normal change it.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub

    ''' <summary>
    ''' Picks the supplier (an active Sundry Creditors ledger of the company) of a new or edited
    ''' order: its ids, GST registration, place of supply, and local or import by its country.
    ''' </summary>
    Private Sub Supplier_Help()
        ' On the idle screen, where Optype is empty, Enter and F2 in the supplier box do nothing.
        If Optype <> "New" And Optype <> "Edit" Then Exit Sub
        Dim Supplier As clsGblSearch.ELMEVEX_CustomerType
        Try
            ' The typed name is the search text. The extra filter keeps active Sundry Creditors of
            ' the current company, with the company id made numeric by Val before it goes into the
            ' SQL text.
            Supplier = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxSupplierName.Text), " and tc.Active = 'Y' and GroupName = 'Sundry Creditors' and (tc.Company_Id =" & Val(gblCompId) & ") ", "")
            If Not Supplier.Ret Then Exit Sub
            TextBoxSupplierName.Text = Trim(Supplier.Customer_Name) : TextBoxSupplierName.Tag = Val(Supplier.Customer_Id)
            TextBoxSupplierCode.Text = Trim(Supplier.Customer_Code) : TextBoxSupplierCode.Tag = Val(Supplier.Customer_Id)
            txtRegType.Text = Trim(Supplier.RegType)
            txtStateCode.Text = Trim(Supplier.StateCode)
            If CmbState.Items.Count > 0 Then CmbState.SelectedValue = Val(Supplier.StateId)
            ' A blank country counts as India, so a supplier with no country becomes Local. Any
            ' other text, for example "UAE", checks Import.
            If Trim(Supplier.Country) = "India" Or Trim(Supplier.Country) = "" Then RbtLocal.Checked = True Else RbtImport.Checked = True
            ' Recalculates from row 1 after the supplier's state and its local or import choice
            ' have changed.
            GridCalculation(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextBoxSupplierName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplierName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Supplier_Help()
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the help of the active column (product, unit; F2 in the excise column the
    ''' excise ledger); the line and the totals follow each key.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        If e.keyCode = Keys.Return Or e.keyCode = Keys.F2 Then
            Try
                ' GridHelp gets "F2" only for F2 and an empty string for Enter, which lets it tell
                ' the two keys apart.
                GridHelp(GridDetails.ActiveCol, GridDetails.ActiveRow, IIf(e.keyCode = Keys.F2, "F2", ""))
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
        ' This runs for every key, not just Enter and F2, and also after a help error has been
        ' shown.
        GridCalculation(GridDetails.ActiveRow)
    End Sub

End Class
End Namespace
