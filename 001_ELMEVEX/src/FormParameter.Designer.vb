Namespace ELMEVEX
Partial Public Class FormParameter
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Private InitialDir As String = "C:\"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.LabelCompanyName = New System.Windows.Forms.Label()
        Me.TextboxCompanyName = New System.Windows.Forms.TextBox()
        Me.lblBranch = New System.Windows.Forms.Label()
        Me.TextBoxbranch = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblinvoicenoofcopies = New System.Windows.Forms.Label()
        Me.TextBoxinvoicecopies = New System.Windows.Forms.TextBox()
        Me.ChkCusUpdate = New System.Windows.Forms.CheckBox()
        Me.txtColdCallCusAutoStatusUpdateDays = New System.Windows.Forms.TextBox()
        Me.CkVatLedgerReq = New System.Windows.Forms.CheckBox()
        Me.ChckPDCAlert = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.rbVouchNoComp = New System.Windows.Forms.RadioButton()
        Me.rbVouchNoBranch = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSalesLedger = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPurchaseLedger = New System.Windows.Forms.TextBox()
        Me.LbRoundoff = New System.Windows.Forms.Label()
        Me.txtRounoffLedger = New System.Windows.Forms.TextBox()
        Me.LbPuchaseDiscount = New System.Windows.Forms.Label()
        Me.txtpurchasediscountledger = New System.Windows.Forms.TextBox()
        Me.Lbsalesdiscount = New System.Windows.Forms.Label()
        Me.txtsalesdiscountledger = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton5, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Wrappable = False
        Me.ToolBarButton1.ImageIndex = 0 : Me.ToolBarButton1.Name = "ToolBarButton1" : Me.ToolBarButton1.Tag = "Add" : Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton5.ImageIndex = 3 : Me.ToolBarButton5.Name = "ToolBarButton5" : Me.ToolBarButton5.Tag = "Save" : Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton8.ImageIndex = 5 : Me.ToolBarButton8.Name = "ToolBarButton8" : Me.ToolBarButton8.Tag = "Exit" : Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton9.ImageIndex = 6 : Me.ToolBarButton9.Name = "ToolBarButton9" : Me.ToolBarButton9.Tag = "Help" : Me.ToolBarButton9.Text = "Searc&h"
        'LabelCompanyName, TextboxCompanyName, lblBranch, TextBoxbranch
        Me.LabelCompanyName.Location = New System.Drawing.Point(12, 62) : Me.LabelCompanyName.Name = "LabelCompanyName" : Me.LabelCompanyName.Size = New System.Drawing.Size(90, 18) : Me.LabelCompanyName.Text = "Company"
        Me.TextboxCompanyName.Location = New System.Drawing.Point(105, 60) : Me.TextboxCompanyName.Name = "TextboxCompanyName" : Me.TextboxCompanyName.Size = New System.Drawing.Size(260, 20) : Me.TextboxCompanyName.TabIndex = 0
        Me.lblBranch.Location = New System.Drawing.Point(385, 62) : Me.lblBranch.Name = "lblBranch" : Me.lblBranch.Size = New System.Drawing.Size(60, 18) : Me.lblBranch.Text = "Branch"
        Me.TextBoxbranch.Location = New System.Drawing.Point(450, 60) : Me.TextBoxbranch.Name = "TextBoxbranch" : Me.TextBoxbranch.Size = New System.Drawing.Size(220, 20) : Me.TextBoxbranch.TabIndex = 1
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 92)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(660, 250)
        Me.TabControl1.TabIndex = 2
        'TabPage1
        Me.TabPage1.Controls.Add(Me.lblinvoicenoofcopies)
        Me.TabPage1.Controls.Add(Me.TextBoxinvoicecopies)
        Me.TabPage1.Controls.Add(Me.ChkCusUpdate)
        Me.TabPage1.Controls.Add(Me.txtColdCallCusAutoStatusUpdateDays)
        Me.TabPage1.Controls.Add(Me.CkVatLedgerReq)
        Me.TabPage1.Controls.Add(Me.ChckPDCAlert)
        Me.TabPage1.Name = "TabPage1" : Me.TabPage1.Text = "General"
        Me.lblinvoicenoofcopies.Location = New System.Drawing.Point(10, 15) : Me.lblinvoicenoofcopies.Name = "lblinvoicenoofcopies" : Me.lblinvoicenoofcopies.Size = New System.Drawing.Size(150, 18) : Me.lblinvoicenoofcopies.Text = "Invoice No. of Copies"
        Me.TextBoxinvoicecopies.Location = New System.Drawing.Point(165, 13) : Me.TextBoxinvoicecopies.Name = "TextBoxinvoicecopies" : Me.TextBoxinvoicecopies.Size = New System.Drawing.Size(50, 20) : Me.TextBoxinvoicecopies.TabIndex = 0
        Me.ChkCusUpdate.Location = New System.Drawing.Point(10, 45) : Me.ChkCusUpdate.Name = "ChkCusUpdate" : Me.ChkCusUpdate.Size = New System.Drawing.Size(300, 20) : Me.ChkCusUpdate.TabIndex = 1 : Me.ChkCusUpdate.Text = "Cold Call Customer's Auto Status Update Days"
        Me.txtColdCallCusAutoStatusUpdateDays.Location = New System.Drawing.Point(315, 45) : Me.txtColdCallCusAutoStatusUpdateDays.Name = "txtColdCallCusAutoStatusUpdateDays" : Me.txtColdCallCusAutoStatusUpdateDays.Size = New System.Drawing.Size(50, 20) : Me.txtColdCallCusAutoStatusUpdateDays.TabIndex = 2 : Me.txtColdCallCusAutoStatusUpdateDays.Enabled = False
        Me.CkVatLedgerReq.Location = New System.Drawing.Point(10, 75) : Me.CkVatLedgerReq.Name = "CkVatLedgerReq" : Me.CkVatLedgerReq.Size = New System.Drawing.Size(300, 20) : Me.CkVatLedgerReq.TabIndex = 3 : Me.CkVatLedgerReq.Text = "Tax Ledgers on the Lines (CGST/SGST/IGST)"
        Me.ChckPDCAlert.Location = New System.Drawing.Point(10, 105) : Me.ChckPDCAlert.Name = "ChckPDCAlert" : Me.ChckPDCAlert.Size = New System.Drawing.Size(300, 20) : Me.ChckPDCAlert.TabIndex = 4 : Me.ChckPDCAlert.Text = "PDC Alert at Login"
        'TabPage2, GroupBox16
        Me.TabPage2.Controls.Add(Me.GroupBox16)
        Me.TabPage2.Name = "TabPage2" : Me.TabPage2.Text = "Voucher No"
        Me.GroupBox16.Controls.Add(Me.rbVouchNoComp)
        Me.GroupBox16.Controls.Add(Me.rbVouchNoBranch)
        Me.GroupBox16.Location = New System.Drawing.Point(10, 10) : Me.GroupBox16.Name = "GroupBox16" : Me.GroupBox16.Size = New System.Drawing.Size(300, 75) : Me.GroupBox16.TabIndex = 0 : Me.GroupBox16.Text = "Voucher No"
        Me.rbVouchNoComp.Location = New System.Drawing.Point(10, 20) : Me.rbVouchNoComp.Name = "rbVouchNoComp" : Me.rbVouchNoComp.Size = New System.Drawing.Size(250, 20) : Me.rbVouchNoComp.TabIndex = 0 : Me.rbVouchNoComp.Text = "Voucher No against Company"
        Me.rbVouchNoBranch.Location = New System.Drawing.Point(10, 45) : Me.rbVouchNoBranch.Name = "rbVouchNoBranch" : Me.rbVouchNoBranch.Size = New System.Drawing.Size(250, 20) : Me.rbVouchNoBranch.TabIndex = 1 : Me.rbVouchNoBranch.Text = "Voucher No against Branch"
        'TabPage3: the branch's default ledgers
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.txtSalesLedger)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.txtPurchaseLedger)
        Me.TabPage3.Controls.Add(Me.LbRoundoff)
        Me.TabPage3.Controls.Add(Me.txtRounoffLedger)
        Me.TabPage3.Controls.Add(Me.LbPuchaseDiscount)
        Me.TabPage3.Controls.Add(Me.txtpurchasediscountledger)
        Me.TabPage3.Controls.Add(Me.Lbsalesdiscount)
        Me.TabPage3.Controls.Add(Me.txtsalesdiscountledger)
        Me.TabPage3.Name = "TabPage3" : Me.TabPage3.Text = "Ledgers"
        Me.Label7.Location = New System.Drawing.Point(10, 15) : Me.Label7.Name = "Label7" : Me.Label7.Size = New System.Drawing.Size(150, 18) : Me.Label7.Text = "Sales Ledger"
        Me.txtSalesLedger.Location = New System.Drawing.Point(165, 13) : Me.txtSalesLedger.Name = "txtSalesLedger" : Me.txtSalesLedger.Size = New System.Drawing.Size(250, 20) : Me.txtSalesLedger.TabIndex = 0
        Me.Label8.Location = New System.Drawing.Point(10, 43) : Me.Label8.Name = "Label8" : Me.Label8.Size = New System.Drawing.Size(150, 18) : Me.Label8.Text = "Purchase Ledger"
        Me.txtPurchaseLedger.Location = New System.Drawing.Point(165, 41) : Me.txtPurchaseLedger.Name = "txtPurchaseLedger" : Me.txtPurchaseLedger.Size = New System.Drawing.Size(250, 20) : Me.txtPurchaseLedger.TabIndex = 1
        Me.LbRoundoff.Location = New System.Drawing.Point(10, 71) : Me.LbRoundoff.Name = "LbRoundoff" : Me.LbRoundoff.Size = New System.Drawing.Size(150, 18) : Me.LbRoundoff.Text = "Round Off Ledger"
        Me.txtRounoffLedger.Location = New System.Drawing.Point(165, 69) : Me.txtRounoffLedger.Name = "txtRounoffLedger" : Me.txtRounoffLedger.Size = New System.Drawing.Size(250, 20) : Me.txtRounoffLedger.TabIndex = 2
        Me.LbPuchaseDiscount.Location = New System.Drawing.Point(10, 99) : Me.LbPuchaseDiscount.Name = "LbPuchaseDiscount" : Me.LbPuchaseDiscount.Size = New System.Drawing.Size(150, 18) : Me.LbPuchaseDiscount.Text = "Purchase Discount Ledger"
        Me.txtpurchasediscountledger.Location = New System.Drawing.Point(165, 97) : Me.txtpurchasediscountledger.Name = "txtpurchasediscountledger" : Me.txtpurchasediscountledger.Size = New System.Drawing.Size(250, 20) : Me.txtpurchasediscountledger.TabIndex = 3
        Me.Lbsalesdiscount.Location = New System.Drawing.Point(10, 127) : Me.Lbsalesdiscount.Name = "Lbsalesdiscount" : Me.Lbsalesdiscount.Size = New System.Drawing.Size(150, 18) : Me.Lbsalesdiscount.Text = "Sales Discount Ledger"
        Me.txtsalesdiscountledger.Location = New System.Drawing.Point(165, 125) : Me.txtsalesdiscountledger.Name = "txtsalesdiscountledger" : Me.txtsalesdiscountledger.Size = New System.Drawing.Size(250, 20) : Me.txtsalesdiscountledger.TabIndex = 4
        'FormParameter
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 355)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TextBoxbranch)
        Me.Controls.Add(Me.lblBranch)
        Me.Controls.Add(Me.TextboxCompanyName)
        Me.Controls.Add(Me.LabelCompanyName)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormParameter"
        Me.Text = "Control Center"
        Me.GroupBox16.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
