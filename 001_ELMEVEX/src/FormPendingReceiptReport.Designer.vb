Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPendingReceiptReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPendingReceiptReport))
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.txtBAmt = New System.Windows.Forms.TextBox
        Me.txtTAmt = New System.Windows.Forms.TextBox
        Me.txtPAmt = New System.Windows.Forms.TextBox
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox
        Me.PnlSD = New System.Windows.Forms.Panel
        Me.RbtDetail = New System.Windows.Forms.RadioButton
        Me.RbtSummary = New System.Windows.Forms.RadioButton
        Me.ChkWithProfit = New System.Windows.Forms.CheckBox
        Me.TextBoxdelaydays = New System.Windows.Forms.TextBox
        Me.LabelPayMode = New System.Windows.Forms.Label
        Me.Labeldelaydays = New System.Windows.Forms.Label
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox
        Me.LabelDateType = New System.Windows.Forms.Label
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox
        Me.LabelTo = New System.Windows.Forms.Label
        Me.DTPTo = New System.Windows.Forms.DateTimePicker
        Me.DTPFrom = New System.Windows.Forms.DateTimePicker
        Me.LabelDate = New System.Windows.Forms.Label
        Me.ChkPDC = New System.Windows.Forms.CheckBox
        Me.lblBranchMandatory = New System.Windows.Forms.Label
        Me.lblBranchName = New System.Windows.Forms.Label
        Me.txtBranchName = New System.Windows.Forms.TextBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabOSRecievable = New System.Windows.Forms.TabPage
        Me.TextTotalQty = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.PnlOsRecievable = New System.Windows.Forms.Panel
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread
        Me.txtsalesman = New System.Windows.Forms.TextBox
        Me.lblSalesMan = New System.Windows.Forms.Label
        Me.LabelCustError = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelNameError = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox
        Me.LabelCustomerName = New System.Windows.Forms.Label
        Me.ButtonShowReport = New System.Windows.Forms.Button
        Me.Buttonload = New System.Windows.Forms.Button
        Me.panelFooter.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.PnlSD.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabOSRecievable.SuspendLayout()
        Me.PnlOsRecievable.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.txtBAmt)
        Me.panelFooter.Controls.Add(Me.txtTAmt)
        Me.panelFooter.Controls.Add(Me.txtPAmt)
        Me.panelFooter.Location = New System.Drawing.Point(0, 554)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1050, 36)
        Me.panelFooter.TabIndex = 1
        '
        'txtBAmt
        '
        Me.txtBAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtBAmt.Enabled = False
        Me.txtBAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBAmt.Location = New System.Drawing.Point(851, 6)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.Size = New System.Drawing.Size(128, 20)
        Me.txtBAmt.TabIndex = 0
        Me.txtBAmt.Visible = False
        '
        'txtTAmt
        '
        Me.txtTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAmt.Enabled = False
        Me.txtTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAmt.Location = New System.Drawing.Point(613, 6)
        Me.txtTAmt.Name = "txtTAmt"
        Me.txtTAmt.Size = New System.Drawing.Size(112, 20)
        Me.txtTAmt.TabIndex = 0
        Me.txtTAmt.Visible = False
        '
        'txtPAmt
        '
        Me.txtPAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtPAmt.Enabled = False
        Me.txtPAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAmt.Location = New System.Drawing.Point(730, 6)
        Me.txtPAmt.Name = "txtPAmt"
        Me.txtPAmt.Size = New System.Drawing.Size(113, 20)
        Me.txtPAmt.TabIndex = 0
        Me.txtPAmt.Visible = False
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1051, 35)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1045, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Pending Receipt Report"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.ChkPDC)
        Me.PanelBody.Controls.Add(Me.lblBranchMandatory)
        Me.PanelBody.Controls.Add(Me.lblBranchName)
        Me.PanelBody.Controls.Add(Me.txtBranchName)
        Me.PanelBody.Controls.Add(Me.TabControl)
        Me.PanelBody.Controls.Add(Me.txtsalesman)
        Me.PanelBody.Controls.Add(Me.lblSalesMan)
        Me.PanelBody.Controls.Add(Me.LabelCustError)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.LabelNameError)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.Buttonload)
        Me.PanelBody.Location = New System.Drawing.Point(0, 35)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1051, 520)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxDateSelection
        '
        Me.GroupBoxDateSelection.Controls.Add(Me.PnlSD)
        Me.GroupBoxDateSelection.Controls.Add(Me.ChkWithProfit)
        Me.GroupBoxDateSelection.Controls.Add(Me.TextBoxdelaydays)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelPayMode)
        Me.GroupBoxDateSelection.Controls.Add(Me.Labeldelaydays)
        Me.GroupBoxDateSelection.Controls.Add(Me.ComboBoxPayMode)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.ComboBoxDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelTo)
        Me.GroupBoxDateSelection.Controls.Add(Me.DTPTo)
        Me.GroupBoxDateSelection.Controls.Add(Me.DTPFrom)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDate)
        Me.GroupBoxDateSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDateSelection.Location = New System.Drawing.Point(7, 26)
        Me.GroupBoxDateSelection.Name = "GroupBoxDateSelection"
        Me.GroupBoxDateSelection.Size = New System.Drawing.Size(815, 44)
        Me.GroupBoxDateSelection.TabIndex = 3
        Me.GroupBoxDateSelection.TabStop = False
        Me.GroupBoxDateSelection.Text = "Date Selection"
        '
        'PnlSD
        '
        Me.PnlSD.Controls.Add(Me.RbtDetail)
        Me.PnlSD.Controls.Add(Me.RbtSummary)
        Me.PnlSD.Location = New System.Drawing.Point(166, 51)
        Me.PnlSD.Name = "PnlSD"
        Me.PnlSD.Size = New System.Drawing.Size(152, 21)
        Me.PnlSD.TabIndex = 21
        Me.PnlSD.Visible = False
        '
        'RbtDetail
        '
        Me.RbtDetail.AutoSize = True
        Me.RbtDetail.Location = New System.Drawing.Point(93, 1)
        Me.RbtDetail.Name = "RbtDetail"
        Me.RbtDetail.Size = New System.Drawing.Size(57, 19)
        Me.RbtDetail.TabIndex = 10
        Me.RbtDetail.Text = "Detail"
        Me.RbtDetail.UseVisualStyleBackColor = True
        Me.RbtDetail.Visible = False
        '
        'RbtSummary
        '
        Me.RbtSummary.AutoSize = True
        Me.RbtSummary.Checked = True
        Me.RbtSummary.Location = New System.Drawing.Point(7, 1)
        Me.RbtSummary.Name = "RbtSummary"
        Me.RbtSummary.Size = New System.Drawing.Size(78, 19)
        Me.RbtSummary.TabIndex = 9
        Me.RbtSummary.TabStop = True
        Me.RbtSummary.Text = "Summary"
        Me.RbtSummary.UseVisualStyleBackColor = True
        Me.RbtSummary.Visible = False
        '
        'ChkWithProfit
        '
        Me.ChkWithProfit.AutoSize = True
        Me.ChkWithProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkWithProfit.Location = New System.Drawing.Point(730, 16)
        Me.ChkWithProfit.Name = "ChkWithProfit"
        Me.ChkWithProfit.Size = New System.Drawing.Size(81, 19)
        Me.ChkWithProfit.TabIndex = 12
        Me.ChkWithProfit.Text = "With Profit"
        Me.ChkWithProfit.UseVisualStyleBackColor = True
        Me.ChkWithProfit.Visible = False
        '
        'TextBoxdelaydays
        '
        Me.TextBoxdelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxdelaydays.Location = New System.Drawing.Point(82, 51)
        Me.TextBoxdelaydays.MaxLength = 4
        Me.TextBoxdelaydays.Name = "TextBoxdelaydays"
        Me.TextBoxdelaydays.Size = New System.Drawing.Size(78, 21)
        Me.TextBoxdelaydays.TabIndex = 8
        '
        'LabelPayMode
        '
        Me.LabelPayMode.AutoSize = True
        Me.LabelPayMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayMode.Location = New System.Drawing.Point(575, 17)
        Me.LabelPayMode.Name = "LabelPayMode"
        Me.LabelPayMode.Size = New System.Drawing.Size(62, 15)
        Me.LabelPayMode.TabIndex = 0
        Me.LabelPayMode.Text = "Pay Mode"
        Me.LabelPayMode.Visible = False
        '
        'Labeldelaydays
        '
        Me.Labeldelaydays.AutoSize = True
        Me.Labeldelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldelaydays.Location = New System.Drawing.Point(5, 52)
        Me.Labeldelaydays.Name = "Labeldelaydays"
        Me.Labeldelaydays.Size = New System.Drawing.Size(68, 15)
        Me.Labeldelaydays.TabIndex = 0
        Me.Labeldelaydays.Text = "Delay Days"
        '
        'ComboBoxPayMode
        '
        Me.ComboBoxPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPayMode.FormattingEnabled = True
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"Credit", "Cash", "Card", "All"})
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(643, 15)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(79, 23)
        Me.ComboBoxPayMode.TabIndex = 11
        Me.ComboBoxPayMode.Visible = False
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(4, 20)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(82, 16)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(201, 23)
        Me.ComboBoxDateType.TabIndex = 4
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(455, 18)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(24, 15)
        Me.LabelTo.TabIndex = 0
        Me.LabelTo.Text = "To "
        '
        'DTPTo
        '
        Me.DTPTo.CustomFormat = "dd/MM/yyyy"
        Me.DTPTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPTo.Location = New System.Drawing.Point(479, 16)
        Me.DTPTo.Name = "DTPTo"
        Me.DTPTo.Size = New System.Drawing.Size(90, 21)
        Me.DTPTo.TabIndex = 6
        '
        'DTPFrom
        '
        Me.DTPFrom.CustomFormat = "dd/MM/yyyy"
        Me.DTPFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFrom.Location = New System.Drawing.Point(358, 16)
        Me.DTPFrom.Name = "DTPFrom"
        Me.DTPFrom.Size = New System.Drawing.Size(90, 21)
        Me.DTPFrom.TabIndex = 5
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(289, 18)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        '
        'ChkPDC
        '
        Me.ChkPDC.AutoSize = True
        Me.ChkPDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkPDC.Location = New System.Drawing.Point(737, 7)
        Me.ChkPDC.Name = "ChkPDC"
        Me.ChkPDC.Size = New System.Drawing.Size(94, 19)
        Me.ChkPDC.TabIndex = 34
        Me.ChkPDC.Text = "Include PDC"
        Me.ChkPDC.UseVisualStyleBackColor = True
        Me.ChkPDC.Visible = False
        '
        'lblBranchMandatory
        '
        Me.lblBranchMandatory.AutoSize = True
        Me.lblBranchMandatory.BackColor = System.Drawing.Color.Transparent
        Me.lblBranchMandatory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchMandatory.ForeColor = System.Drawing.Color.Red
        Me.lblBranchMandatory.Location = New System.Drawing.Point(889, 28)
        Me.lblBranchMandatory.Name = "lblBranchMandatory"
        Me.lblBranchMandatory.Size = New System.Drawing.Size(12, 15)
        Me.lblBranchMandatory.TabIndex = 0
        Me.lblBranchMandatory.Text = "*"
        Me.lblBranchMandatory.Visible = False
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.lblBranchName.Location = New System.Drawing.Point(827, 36)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(46, 15)
        Me.lblBranchName.TabIndex = 0
        Me.lblBranchName.Text = "Branch"
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.Color.White
        Me.txtBranchName.Location = New System.Drawing.Point(901, 35)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(144, 20)
        Me.txtBranchName.TabIndex = 7
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabOSRecievable)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(2, 92)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1048, 425)
        Me.TabControl.TabIndex = 33
        '
        'TabOSRecievable
        '
        Me.TabOSRecievable.BackColor = System.Drawing.Color.White
        Me.TabOSRecievable.Controls.Add(Me.TextTotalQty)
        Me.TabOSRecievable.Controls.Add(Me.Label3)
        Me.TabOSRecievable.Controls.Add(Me.PnlOsRecievable)
        Me.TabOSRecievable.Location = New System.Drawing.Point(4, 24)
        Me.TabOSRecievable.Name = "TabOSRecievable"
        Me.TabOSRecievable.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOSRecievable.Size = New System.Drawing.Size(1040, 397)
        Me.TabOSRecievable.TabIndex = 3
        Me.TabOSRecievable.Text = "Pending Report"
        '
        'TextTotalQty
        '
        Me.TextTotalQty.BackColor = System.Drawing.SystemColors.Info
        Me.TextTotalQty.Enabled = False
        Me.TextTotalQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTotalQty.Location = New System.Drawing.Point(817, 371)
        Me.TextTotalQty.Name = "TextTotalQty"
        Me.TextTotalQty.Size = New System.Drawing.Size(92, 20)
        Me.TextTotalQty.TabIndex = 1
        Me.TextTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(776, 375)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Total"
        '
        'PnlOsRecievable
        '
        Me.PnlOsRecievable.Controls.Add(Me.GridDetails)
        Me.PnlOsRecievable.Location = New System.Drawing.Point(3, 3)
        Me.PnlOsRecievable.Name = "PnlOsRecievable"
        Me.PnlOsRecievable.Size = New System.Drawing.Size(1034, 365)
        Me.PnlOsRecievable.TabIndex = 0
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(4, 3)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1025, 357)
        Me.GridDetails.TabIndex = 0
        '
        'txtsalesman
        '
        Me.txtsalesman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtsalesman.Location = New System.Drawing.Point(901, 8)
        Me.txtsalesman.Name = "txtsalesman"
        Me.txtsalesman.Size = New System.Drawing.Size(144, 21)
        Me.txtsalesman.TabIndex = 2
        Me.txtsalesman.Text = " "
        Me.txtsalesman.Visible = False
        '
        'lblSalesMan
        '
        Me.lblSalesMan.AutoSize = True
        Me.lblSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesMan.Location = New System.Drawing.Point(827, 9)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.Size = New System.Drawing.Size(66, 15)
        Me.lblSalesMan.TabIndex = 0
        Me.lblSalesMan.Text = "Sales Man"
        Me.lblSalesMan.Visible = False
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(470, 5)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(12, 15)
        Me.LabelCustError.TabIndex = 0
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.Color.White
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(89, 5)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(315, 21)
        Me.TextBoxCompany.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        '
        'LabelNameError
        '
        Me.LabelNameError.AutoSize = True
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(69, 8)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(12, 15)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(903, 62)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(76, 27)
        Me.ButtonCancel.TabIndex = 15
        Me.ButtonCancel.Text = "Clear"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(489, 4)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(240, 21)
        Me.TextBoxCustomer.TabIndex = 1
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(418, 6)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(907, 62)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(72, 27)
        Me.ButtonShowReport.TabIndex = 14
        Me.ButtonShowReport.Text = "Print"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        Me.ButtonShowReport.Visible = False
        '
        'Buttonload
        '
        Me.Buttonload.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Buttonload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonload.Location = New System.Drawing.Point(828, 62)
        Me.Buttonload.Name = "Buttonload"
        Me.Buttonload.Size = New System.Drawing.Size(73, 27)
        Me.Buttonload.TabIndex = 13
        Me.Buttonload.Text = "Load"
        Me.Buttonload.UseVisualStyleBackColor = False
        '
        'FormPendingReceiptReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1050, 590)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.Name = "FormPendingReceiptReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pending Receipt"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.PnlSD.ResumeLayout(False)
        Me.PnlSD.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabOSRecievable.ResumeLayout(False)
        Me.TabOSRecievable.PerformLayout()
        Me.PnlOsRecievable.ResumeLayout(False)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents Buttonload As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DTPFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxDateSelection As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DTPTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Labeldelaydays As System.Windows.Forms.Label
    Friend WithEvents TextBoxdelaydays As System.Windows.Forms.TextBox
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelPayMode As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCustError As System.Windows.Forms.Label
    Friend WithEvents PnlSD As System.Windows.Forms.Panel
    Friend WithEvents RbtDetail As System.Windows.Forms.RadioButton
    Friend WithEvents RbtSummary As System.Windows.Forms.RadioButton
    Friend WithEvents ChkWithProfit As System.Windows.Forms.CheckBox
    Friend WithEvents txtsalesman As System.Windows.Forms.TextBox
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabOSRecievable As System.Windows.Forms.TabPage
    Friend WithEvents PnlOsRecievable As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AxfpSpread1 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents lblBranchName As System.Windows.Forms.Label
    Friend WithEvents txtBranchName As System.Windows.Forms.TextBox
    Friend WithEvents lblBranchMandatory As System.Windows.Forms.Label
    Friend WithEvents ChkPDC As System.Windows.Forms.CheckBox
    Friend WithEvents TextTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents txtBAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtTAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtPAmt As System.Windows.Forms.TextBox
End Class
End Namespace
