Namespace ELMEVEX
Partial Class FormSalesBill
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim DefaultCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim ColumnHeadersStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DefaultCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim RowsDefaultCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSalesBill))
        Dim imgIcon As System.Windows.Forms.ImageList
        imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelHeader.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxHeader.SuspendLayout()
        Me.PanelSaveUserPassword.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelForCreditAccess.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpInvoiceType.SuspendLayout()
        Me.PanelSalRateQcRate.SuspendLayout()
        Me.PanelinvoiceRate.SuspendLayout()
        CType(Me.DataGridPreviousrate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInvoice4.SuspendLayout()
        Me.PanelInvoice3.SuspendLayout()
        Me.PanelInvoice2.SuspendLayout()
        Me.PanelInvoice1.SuspendLayout()
        Me.GroupBoxAddDeleteRow.SuspendLayout()
        Me.GroupBoxWalkIn.SuspendLayout()
        Me.TabBill.SuspendLayout()
        Me.TbDetails.SuspendLayout()
        Me.PanelSpread.SuspendLayout()
        CType(Me.Gridserial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPurchaseRate.SuspendLayout()
        CType(Me.GrdPurDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlStockDtls.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbOtherCharges.SuspendLayout()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbTaxes.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdTaxes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbShipping_Details.SuspendLayout()
        CType(Me.GrdStockDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFooter.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrpPrint.SuspendLayout()
        Me.GroupApprved.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgIcon
        '
        imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        imgIcon.TransparentColor = System.Drawing.Color.Transparent
        imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        imgIcon.Images.SetKeyName(1, "orgedit2.png")
        imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        imgIcon.Images.SetKeyName(3, "orangesave.png")
        imgIcon.Images.SetKeyName(4, "orangedel.png")
        imgIcon.Images.SetKeyName(5, "close.png")
        imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        imgIcon.Images.SetKeyName(7, "")
        imgIcon.Images.SetKeyName(8, "")
        imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        imgIcon.Images.SetKeyName(COLOtherDesc, "")
        imgIcon.Images.SetKeyName(COLAct_Unit, "")
        imgIcon.Images.SetKeyName(COLPri_Unit, "")
        imgIcon.Images.SetKeyName(COLSec_Unit, "")
        imgIcon.Images.SetKeyName(COLMRP, "")
        imgIcon.Images.SetKeyName(COLAct_PurchaseRate, "")
        imgIcon.Images.SetKeyName(16, "")
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.GroupBox4)
        Me.PanelHeader.Controls.Add(Me.GroupBox3)
        Me.PanelHeader.Controls.Add(Me.BtnForward)
        Me.PanelHeader.Controls.Add(Me.BtnRaiseDN)
        Me.PanelHeader.Controls.Add(Me.BtnUpdate)
        Me.PanelHeader.Controls.Add(Me.BtnBackward)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Controls.Add(Me.ChkBundle)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1284, 630)
        Me.PanelHeader.TabIndex = COLOtherDesc
        Me.PanelHeader.TabStop = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label79)
        Me.GroupBox4.Controls.Add(Me.Label80)
        Me.GroupBox4.Controls.Add(Me.Label81)
        Me.GroupBox4.Controls.Add(Me.Label82)
        Me.GroupBox4.Controls.Add(Me.Label83)
        Me.GroupBox4.Controls.Add(Me.Label84)
        Me.GroupBox4.Controls.Add(Me.Label85)
        Me.GroupBox4.Controls.Add(Me.Label86)
        Me.GroupBox4.Controls.Add(Me.Label87)
        Me.GroupBox4.Controls.Add(Me.Label88)
        Me.GroupBox4.Controls.Add(Me.Label89)
        Me.GroupBox4.Controls.Add(Me.Label90)
        Me.GroupBox4.Controls.Add(Me.Label91)
        Me.GroupBox4.Controls.Add(Me.Label92)
        Me.GroupBox4.Controls.Add(Me.Label93)
        Me.GroupBox4.Controls.Add(Me.Label94)
        Me.GroupBox4.Controls.Add(Me.Label95)
        Me.GroupBox4.Controls.Add(Me.Label96)
        Me.GroupBox4.Controls.Add(Me.Label97)
        Me.GroupBox4.Controls.Add(Me.Label98)
        Me.GroupBox4.Controls.Add(Me.Label99)
        Me.GroupBox4.Controls.Add(Me.Label100)
        Me.GroupBox4.Controls.Add(Me.Label101)
        Me.GroupBox4.Controls.Add(Me.Label102)
        Me.GroupBox4.Controls.Add(Me.Label103)
        Me.GroupBox4.Controls.Add(Me.Label104)
        Me.GroupBox4.Controls.Add(Me.Label105)
        Me.GroupBox4.Controls.Add(Me.Label106)
        Me.GroupBox4.Controls.Add(Me.Label107)
        Me.GroupBox4.Controls.Add(Me.Label108)
        Me.GroupBox4.Controls.Add(Me.Label109)
        Me.GroupBox4.Controls.Add(Me.Label110)
        Me.GroupBox4.Location = New System.Drawing.Point(383, -11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(684, 64)
        Me.GroupBox4.TabIndex = 52
        Me.GroupBox4.TabStop = False
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label79.Location = New System.Drawing.Point(353, COLExciseLedger)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label79.TabIndex = 51
        Me.Label79.Text = "ALT+B :"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Tomato
        Me.Label80.Location = New System.Drawing.Point(388, COLExciseLedger)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(55, COLPri_Unit)
        Me.Label80.TabIndex = 50
        Me.Label80.Text = "Backward"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label81.Location = New System.Drawing.Point(356, 16)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label81.TabIndex = 49
        Me.Label81.Text = "ALT+F :"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Tomato
        Me.Label82.Location = New System.Drawing.Point(392, 16)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(47, COLPri_Unit)
        Me.Label82.TabIndex = 48
        Me.Label82.Text = "Forward"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Tomato
        Me.Label83.Location = New System.Drawing.Point(COLSGSTDesc, COLSec_PurchaseRate)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(COLCSTPer, COLPri_Unit)
        Me.Label83.TabIndex = COLAct_PurchaseRate
        Me.Label83.Text = "Save"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label84.Location = New System.Drawing.Point(536, COLDiscAmt)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(76, COLPri_Unit)
        Me.Label84.TabIndex = 47
        Me.Label84.Text = "CTRL+RIGHT ->:"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Tomato
        Me.Label85.Location = New System.Drawing.Point(609, COLDiscAmt)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(73, COLPri_Unit)
        Me.Label85.TabIndex = ColProductSalesRate
        Me.Label85.Text = "Right Column"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label86.Location = New System.Drawing.Point(536, COLSec_PurchaseRate)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(69, COLPri_Unit)
        Me.Label86.TabIndex = COLSerial
        Me.Label86.Text = "CTRL+LEFT <-:"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Tomato
        Me.Label87.Location = New System.Drawing.Point(604, COLSec_PurchaseRate)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(66, COLPri_Unit)
        Me.Label87.TabIndex = COLVouRef
        Me.Label87.Text = "Left Column"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label88.Location = New System.Drawing.Point(441, 16)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(COLIGSTPer, COLPri_Unit)
        Me.Label88.TabIndex = COLSGSTPer
        Me.Label88.Text = "INSERT:"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Tomato
        Me.Label89.Location = New System.Drawing.Point(480, 16)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(48, COLPri_Unit)
        Me.Label89.TabIndex = COLSGSTDesc
        Me.Label89.Text = "(+)Rows"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label90.Location = New System.Drawing.Point(440, COLExciseLedger)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(55, COLPri_Unit)
        Me.Label90.TabIndex = COLCGSTPer
        Me.Label90.Text = "SHFT+DEL:"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Tomato
        Me.Label91.Location = New System.Drawing.Point(492, COLExciseLedger)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(ColProductSalesRate, COLPri_Unit)
        Me.Label91.TabIndex = COLCGSTDesc
        Me.Label91.Text = "(-)Rows"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label92.Location = New System.Drawing.Point(282, COLExciseLedger)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(COLCGSTDesc, COLPri_Unit)
        Me.Label92.TabIndex = COLExciseLedger
        Me.Label92.Text = "ALT+L :"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Tomato
        Me.Label93.Location = New System.Drawing.Point(316, COLExciseLedger)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label93.TabIndex = COLDiscAmt
        Me.Label93.Text = "Ledger"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label94.Location = New System.Drawing.Point(213, COLDiscAmt)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(COLIGSTDesc, COLPri_Unit)
        Me.Label94.TabIndex = COLDiscountPer
        Me.Label94.Text = "ALT+W :"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Tomato
        Me.Label95.Location = New System.Drawing.Point(251, COLDiscAmt)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(COLDiscAmt, COLPri_Unit)
        Me.Label95.TabIndex = COLCSTPer
        Me.Label95.Text = "Excel"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label96.Location = New System.Drawing.Point(281, 16)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label96.TabIndex = COLProcessRateinAED
        Me.Label96.Text = "ALT+D :"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Tomato
        Me.Label97.Location = New System.Drawing.Point(318, 16)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label97.TabIndex = COLProcessRate
        Me.Label97.Text = "Delete"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label98.Location = New System.Drawing.Point(213, COLSec_PurchaseRate)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label98.TabIndex = COLRateinAED
        Me.Label98.Text = "ALT+P :"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Tomato
        Me.Label99.Location = New System.Drawing.Point(251, COLSec_PurchaseRate)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(COLProcessRate, COLPri_Unit)
        Me.Label99.TabIndex = COLSec_Rate
        Me.Label99.Text = "Print"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label100.Location = New System.Drawing.Point(150, COLDiscAmt)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label100.TabIndex = COLPri_Rate
        Me.Label100.Text = "ALT+N :"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Tomato
        Me.Label101.Location = New System.Drawing.Point(186, COLDiscAmt)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(COLRateinAED, COLPri_Unit)
        Me.Label101.TabIndex = COLAct_Rate
        Me.Label101.Text = "New"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label102.Location = New System.Drawing.Point(68, COLExciseLedger)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label102.TabIndex = COLNetrate
        Me.Label102.Text = "ALT+H :"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Tomato
        Me.Label103.Location = New System.Drawing.Point(107, COLDiscAmt)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(COLSGSTPer, COLPri_Unit)
        Me.Label103.TabIndex = COLSec_Qty
        Me.Label103.Text = "Search"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label104.Location = New System.Drawing.Point(3, COLDiscAmt)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label104.TabIndex = COLPri_Qty
        Me.Label104.Text = "ALT+E :"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Tomato
        Me.Label105.Location = New System.Drawing.Point(COLCGSTDesc, COLDiscAmt)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(COLAct_Rate, COLPri_Unit)
        Me.Label105.TabIndex = COLAct_Qty
        Me.Label105.Text = "Edit"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label106.Location = New System.Drawing.Point(149, 16)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label106.TabIndex = COLBalQty
        Me.Label106.Text = "ALT+X :"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Tomato
        Me.Label107.Location = New System.Drawing.Point(186, COLSec_PurchaseRate)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(COLAct_Rate, COLPri_Unit)
        Me.Label107.TabIndex = COLAlreadyBilledQty
        Me.Label107.Text = "Exit"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label108.Location = New System.Drawing.Point(70, COLSec_PurchaseRate)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label108.TabIndex = COLOrderedQty
        Me.Label108.Text = "ALT+C :"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Tomato
        Me.Label109.Location = New System.Drawing.Point(107, COLSec_PurchaseRate)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(COLSGSTPer, COLPri_Unit)
        Me.Label109.TabIndex = COLSec_PurchaseRate
        Me.Label109.Text = "Cancel"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label110.Location = New System.Drawing.Point(3, 16)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label110.TabIndex = 16
        Me.Label110.Text = "ALT+S :"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.Label57)
        Me.GroupBox3.Controls.Add(Me.Label58)
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.Label64)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.Label67)
        Me.GroupBox3.Controls.Add(Me.Label68)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.Label72)
        Me.GroupBox3.Controls.Add(Me.Label73)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.Label75)
        Me.GroupBox3.Controls.Add(Me.Label76)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Location = New System.Drawing.Point(255, 282)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(702, 64)
        Me.GroupBox3.TabIndex = 48
        Me.GroupBox3.TabStop = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Tomato
        Me.Label51.Location = New System.Drawing.Point(COLSGSTDesc, COLSec_PurchaseRate)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(COLGSTPer, COLPri_Unit)
        Me.Label51.TabIndex = COLAct_PurchaseRate
        Me.Label51.Text = "SAVE"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label55.Location = New System.Drawing.Point(533, COLDiscountPer)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, COLPri_Unit)
        Me.Label55.TabIndex = 47
        Me.Label55.Text = "CTRL+RIGHT ->:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Tomato
        Me.Label56.Location = New System.Drawing.Point(606, COLDiscountPer)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(90, COLPri_Unit)
        Me.Label56.TabIndex = ColProductSalesRate
        Me.Label56.Text = "RIGHT COLUMN"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label52.Location = New System.Drawing.Point(534, 16)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(69, COLPri_Unit)
        Me.Label52.TabIndex = COLSerial
        Me.Label52.Text = "CTRL+LEFT <-:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Tomato
        Me.Label53.Location = New System.Drawing.Point(602, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(82, COLPri_Unit)
        Me.Label53.TabIndex = COLVouRef
        Me.Label53.Text = "LEFT COLUMN"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label54.Location = New System.Drawing.Point(400, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(COLIGSTPer, COLPri_Unit)
        Me.Label54.TabIndex = COLSGSTPer
        Me.Label54.Text = "INSERT:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Tomato
        Me.Label57.Location = New System.Drawing.Point(439, 16)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(96, COLPri_Unit)
        Me.Label57.TabIndex = COLSGSTDesc
        Me.Label57.Text = "ADD GRID ROWS"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label58.Location = New System.Drawing.Point(400, COLDiscAmt)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(55, COLPri_Unit)
        Me.Label58.TabIndex = COLCGSTPer
        Me.Label58.Text = "SHFT+DEL:"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Tomato
        Me.Label59.Location = New System.Drawing.Point(452, COLDiscAmt)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(82, COLPri_Unit)
        Me.Label59.TabIndex = COLCGSTDesc
        Me.Label59.Text = "DELETE ROWS"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label60.Location = New System.Drawing.Point(313, COLDiscAmt)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(COLCGSTDesc, COLPri_Unit)
        Me.Label60.TabIndex = COLExciseLedger
        Me.Label60.Text = "ALT+L :"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Tomato
        Me.Label61.Location = New System.Drawing.Point(351, COLDiscAmt)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(49, COLPri_Unit)
        Me.Label61.TabIndex = COLDiscAmt
        Me.Label61.Text = "LEDGER"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label62.Location = New System.Drawing.Point(231, COLDiscAmt)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(COLIGSTDesc, COLPri_Unit)
        Me.Label62.TabIndex = COLDiscountPer
        Me.Label62.Text = "ALT+W :"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Tomato
        Me.Label63.Location = New System.Drawing.Point(271, COLDiscAmt)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(COLSGSTPer, COLPri_Unit)
        Me.Label63.TabIndex = COLCSTPer
        Me.Label63.Text = "EXCEL"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label64.Location = New System.Drawing.Point(312, COLAct_PurchaseRate)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label64.TabIndex = COLProcessRateinAED
        Me.Label64.Text = "ALT+D :"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Tomato
        Me.Label65.Location = New System.Drawing.Point(351, COLAct_PurchaseRate)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(ColProductSalesRate, COLPri_Unit)
        Me.Label65.TabIndex = COLProcessRate
        Me.Label65.Text = "DELETE"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label66.Location = New System.Drawing.Point(231, 16)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label66.TabIndex = COLRateinAED
        Me.Label66.Text = "ALT+P :"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Tomato
        Me.Label67.Location = New System.Drawing.Point(270, COLAct_PurchaseRate)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label67.TabIndex = COLSec_Rate
        Me.Label67.Text = "PRINT"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label68.Location = New System.Drawing.Point(163, COLDiscAmt)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label68.TabIndex = COLPri_Rate
        Me.Label68.Text = "ALT+N :"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Tomato
        Me.Label69.Location = New System.Drawing.Point(200, COLDiscAmt)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(COLProcessRateinAED, COLPri_Unit)
        Me.Label69.TabIndex = COLAct_Rate
        Me.Label69.Text = "NEW"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label70.Location = New System.Drawing.Point(75, COLExciseLedger)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label70.TabIndex = COLNetrate
        Me.Label70.Text = "ALT+H :"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Tomato
        Me.Label71.Location = New System.Drawing.Point(113, COLDiscAmt)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(51, COLPri_Unit)
        Me.Label71.TabIndex = COLSec_Qty
        Me.Label71.Text = "SEARCH"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label72.Location = New System.Drawing.Point(3, COLDiscAmt)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label72.TabIndex = COLPri_Qty
        Me.Label72.Text = "ALT+E :"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Tomato
        Me.Label73.Location = New System.Drawing.Point(COLCGSTDesc, COLDiscAmt)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(COLProcessRateinAED, COLPri_Unit)
        Me.Label73.TabIndex = COLAct_Qty
        Me.Label73.Text = "EDIT"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label74.Location = New System.Drawing.Point(162, 16)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label74.TabIndex = COLBalQty
        Me.Label74.Text = "ALT+X :"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Tomato
        Me.Label75.Location = New System.Drawing.Point(200, 16)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(COLProcessRate, COLPri_Unit)
        Me.Label75.TabIndex = COLAlreadyBilledQty
        Me.Label75.Text = "EXIT"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label76.Location = New System.Drawing.Point(75, COLSec_PurchaseRate)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(COLSGSTDesc, COLPri_Unit)
        Me.Label76.TabIndex = COLOrderedQty
        Me.Label76.Text = "ALT+C :"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Tomato
        Me.Label77.Location = New System.Drawing.Point(111, 16)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(50, COLPri_Unit)
        Me.Label77.TabIndex = COLSec_PurchaseRate
        Me.Label77.Text = "CANCEL"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label78.Location = New System.Drawing.Point(3, 16)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(COLCGSTPer, COLPri_Unit)
        Me.Label78.TabIndex = 16
        Me.Label78.Text = "ALT+S :"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnForward
        '
        Me.BtnForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnForward.Location = New System.Drawing.Point(1239, 8)
        Me.BtnForward.Name = "BtnForward"
        Me.BtnForward.Size = New System.Drawing.Size(COLCGSTDesc, COLNetrate)
        Me.BtnForward.TabIndex = COLBalQty
        Me.BtnForward.Text = ">"
        Me.BtnForward.UseVisualStyleBackColor = True
        '
        'BtnRaiseDN
        '
        Me.BtnRaiseDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRaiseDN.Location = New System.Drawing.Point(520, 8)
        Me.BtnRaiseDN.Name = "BtnRaiseDN"
        Me.BtnRaiseDN.Size = New System.Drawing.Size(229, COLNetrate)
        Me.BtnRaiseDN.TabIndex = COLAlreadyBilledQty
        Me.BtnRaiseDN.Text = "Raise DN"
        Me.BtnRaiseDN.UseVisualStyleBackColor = True
        Me.BtnRaiseDN.Visible = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.Location = New System.Drawing.Point(763, 8)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(229, COLNetrate)
        Me.BtnUpdate.TabIndex = COLAlreadyBilledQty
        Me.BtnUpdate.Text = "Update"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        Me.BtnUpdate.Visible = False
        '
        'BtnBackward
        '
        Me.BtnBackward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBackward.Location = New System.Drawing.Point(1202, 8)
        Me.BtnBackward.Name = "BtnBackward"
        Me.BtnBackward.Size = New System.Drawing.Size(COLCGSTDesc, COLNetrate)
        Me.BtnBackward.TabIndex = COLAlreadyBilledQty
        Me.BtnBackward.Text = "<"
        Me.BtnBackward.UseVisualStyleBackColor = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1082, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(121, COLNetrate)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Sales Invoice"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, COLCGSTDesc)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.ImageList = imgIcon
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1282, ColProductSalesRate)
        Me.tbrGeneral.TabIndex = COLAct_Unit
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record (Alt+N)"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record (Alt+E)"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record (Alt+D)"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton5.ToolTipText = "Save Record (Alt+S)"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action (Alt+C)"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton8.ToolTipText = "Exit Current Working Form (Alt+E)"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton9.ToolTipText = "Search A Record (Alt+H)"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "&Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview (Alt+P)"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.ImageIndex = 9
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Tag = "Excel"
        Me.ToolBarButton11.Text = "Excel-&W"
        Me.ToolBarButton11.ToolTipText = "Export Excel "
        '
        'ChkBundle
        '
        Me.ChkBundle.AutoSize = True
        Me.ChkBundle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBundle.Location = New System.Drawing.Point(637, COLMRP)
        Me.ChkBundle.Name = "ChkBundle"
        Me.ChkBundle.Size = New System.Drawing.Size(94, COLAlreadyBilledQty)
        Me.ChkBundle.TabIndex = COLAct_Unit
        Me.ChkBundle.Text = "Bundle Offer"
        Me.ChkBundle.UseVisualStyleBackColor = True
        Me.ChkBundle.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxHeader)
        Me.PanelBody.Controls.Add(Me.Label38)
        Me.PanelBody.Controls.Add(Me.CmbPrintFormat)
        Me.PanelBody.Controls.Add(Me.CheckBoxRetailer)
        Me.PanelBody.Controls.Add(Me.CheckBoxNetrate)
        Me.PanelBody.Controls.Add(Me.chckEway)
        Me.PanelBody.Controls.Add(Me.ChkBoxRCATax)
        Me.PanelBody.Controls.Add(Me.CheckBoxRoundoff)
        Me.PanelBody.Controls.Add(Me.chkboxeinvoice)
        Me.PanelBody.Controls.Add(Me.cmbRoundOff)
        Me.PanelBody.Controls.Add(Me.txtRoundOff)
        Me.PanelBody.Controls.Add(Me.chkwithpartno)
        Me.PanelBody.Controls.Add(Me.ChckQRcode)
        Me.PanelBody.Controls.Add(Me.lblRoundOff)
        Me.PanelBody.Controls.Add(Me.txtDispatchedBy)
        Me.PanelBody.Controls.Add(Me.txtExcise)
        Me.PanelBody.Controls.Add(Me.txtOrderedBy)
        Me.PanelBody.Controls.Add(Me.Label22)
        Me.PanelBody.Controls.Add(Me.txtTotalQty)
        Me.PanelBody.Controls.Add(Me.Label21)
        Me.PanelBody.Controls.Add(Me.Label20)
        Me.PanelBody.Controls.Add(Me.txtBillDisc)
        Me.PanelBody.Controls.Add(Me.lblBillDisc)
        Me.PanelBody.Controls.Add(Me.Label31)
        Me.PanelBody.Controls.Add(Me.Label29)
        Me.PanelBody.Controls.Add(Me.Label3)
        Me.PanelBody.Controls.Add(Me.Label11)
        Me.PanelBody.Controls.Add(Me.TxtOtherCharge)
        Me.PanelBody.Controls.Add(Me.txtDup_Copies)
        Me.PanelBody.Controls.Add(Me.LabelRemarks)
        Me.PanelBody.Controls.Add(Me.TextBoxRemarks)
        Me.PanelBody.Controls.Add(Me.ChkDuplicate)
        Me.PanelBody.Controls.Add(Me.TextBoxNoOfCopies)
        Me.PanelBody.Controls.Add(Me.CheckBoxDirectPrint)
        Me.PanelBody.Controls.Add(Me.GroupBoxAddDeleteRow)
        Me.PanelBody.Controls.Add(Me.LabelMinus)
        Me.PanelBody.Controls.Add(Me.LabelPlus1)
        Me.PanelBody.Controls.Add(Me.LabelPlus2)
        Me.PanelBody.Controls.Add(Me.LabelEqual)
        Me.PanelBody.Controls.Add(Me.TextBoxTotalAmount)
        Me.PanelBody.Controls.Add(Me.LabelTotalAmount)
        Me.PanelBody.Controls.Add(Me.TextBoxDiscount)
        Me.PanelBody.Controls.Add(Me.LabelDiscount)
        Me.PanelBody.Controls.Add(Me.txtIGSTAmt)
        Me.PanelBody.Controls.Add(Me.Label30)
        Me.PanelBody.Controls.Add(Me.txtSGSTAmt)
        Me.PanelBody.Controls.Add(Me.Label28)
        Me.PanelBody.Controls.Add(Me.txtCGSTAmt)
        Me.PanelBody.Controls.Add(Me.LabelVATAmount)
        Me.PanelBody.Controls.Add(Me.Label35)
        Me.PanelBody.Controls.Add(Me.Label19)
        Me.PanelBody.Controls.Add(Me.TextBoxNetAmount)
        Me.PanelBody.Controls.Add(Me.LabelNetAmount)
        Me.PanelBody.Controls.Add(Me.GroupBoxWalkIn)
        Me.PanelBody.Controls.Add(Me.TabBill)
        Me.PanelBody.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelBody.Location = New System.Drawing.Point(0, COLVouRef)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1339, 544)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxHeader
        '
        Me.GroupBoxHeader.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxHeader.Controls.Add(Me.PanelSaveUserPassword)
        Me.GroupBoxHeader.Controls.Add(Me.PanelForCreditAccess)
        Me.GroupBoxHeader.Controls.Add(Me.txtboxrepeat)
        Me.GroupBoxHeader.Controls.Add(Me.Label37)
        Me.GroupBoxHeader.Controls.Add(Me.CheckBoxAllDC)
        Me.GroupBoxHeader.Controls.Add(Me.Label36)
        Me.GroupBoxHeader.Controls.Add(Me.lblSalesLedger)
        Me.GroupBoxHeader.Controls.Add(Me.LabelDepart)
        Me.GroupBoxHeader.Controls.Add(Me.txtContactNo)
        Me.GroupBoxHeader.Controls.Add(Me.txtSalesLedgerPer)
        Me.GroupBoxHeader.Controls.Add(Me.txtSalesLedger)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxDepart)
        Me.GroupBoxHeader.Controls.Add(Me.txtContactPerson)
        Me.GroupBoxHeader.Controls.Add(Me.Label33)
        Me.GroupBoxHeader.Controls.Add(Me.Label34)
        Me.GroupBoxHeader.Controls.Add(Me.TxtPaymentDetails)
        Me.GroupBoxHeader.Controls.Add(Me.ButtonLoadAll)
        Me.GroupBoxHeader.Controls.Add(Me.ChkItemFromQuotation)
        Me.GroupBoxHeader.Controls.Add(Me.LabelFromInvoice)
        Me.GroupBoxHeader.Controls.Add(Me.ComboBoxInvoice)
        Me.GroupBoxHeader.Controls.Add(Me.GrpInvoiceType)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxPaymentTerms)
        Me.GroupBoxHeader.Controls.Add(Me.txtCommission)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxSalesMan)
        Me.GroupBoxHeader.Controls.Add(Me.Label18)
        Me.GroupBoxHeader.Controls.Add(Me.Label16)
        Me.GroupBoxHeader.Controls.Add(Me.LblWarehouse)
        Me.GroupBoxHeader.Controls.Add(Me.TxtWarehouse)
        Me.GroupBoxHeader.Controls.Add(Me.LabelBank)
        Me.GroupBoxHeader.Controls.Add(Me.TxtBank)
        Me.GroupBoxHeader.Controls.Add(Me.Label6)
        Me.GroupBoxHeader.Controls.Add(Me.Label10)
        Me.GroupBoxHeader.Controls.Add(Me.txtSalesMan)
        Me.GroupBoxHeader.Controls.Add(Me.lblSalesMan)
        Me.GroupBoxHeader.Controls.Add(Me.txtExRate)
        Me.GroupBoxHeader.Controls.Add(Me.LblPaydetails)
        Me.GroupBoxHeader.Controls.Add(Me.Label9)
        Me.GroupBoxHeader.Controls.Add(Me.TxtCmpyBranch)
        Me.GroupBoxHeader.Controls.Add(Me.Label2)
        Me.GroupBoxHeader.Controls.Add(Me.Label8)
        Me.GroupBoxHeader.Controls.Add(Me.txtCurrency)
        Me.GroupBoxHeader.Controls.Add(Me.lblCurrency)
        Me.GroupBoxHeader.Controls.Add(Me.txtOrderNo)
        Me.GroupBoxHeader.Controls.Add(Me.lblOrderNo)
        Me.GroupBoxHeader.Controls.Add(Me.PanelSalRateQcRate)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxStockQty)
        Me.GroupBoxHeader.Controls.Add(Me.LabelStockQty)
        Me.GroupBoxHeader.Controls.Add(Me.LabelPayMode)
        Me.GroupBoxHeader.Controls.Add(Me.ComboBoxPayMode)
        Me.GroupBoxHeader.Controls.Add(Me.PanelinvoiceRate)
        Me.GroupBoxHeader.Controls.Add(Me.LabelNameError)
        Me.GroupBoxHeader.Controls.Add(Me.LabelPreviousPriceDetails)
        Me.GroupBoxHeader.Controls.Add(Me.DateTimePickerRefDate)
        Me.GroupBoxHeader.Controls.Add(Me.LabelBranch)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxBranch)
        Me.GroupBoxHeader.Controls.Add(Me.LabelBillDate)
        Me.GroupBoxHeader.Controls.Add(Me.TextboxBillNo)
        Me.GroupBoxHeader.Controls.Add(Me.LabelAddress)
        Me.GroupBoxHeader.Controls.Add(Me.LabelBillNo)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxAddress)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxCustomerCode)
        Me.GroupBoxHeader.Controls.Add(Me.DateTimePickerBillDate)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxCustomerName)
        Me.GroupBoxHeader.Controls.Add(Me.LabelName)
        Me.GroupBoxHeader.Location = New System.Drawing.Point(6, 2)
        Me.GroupBoxHeader.Name = "GroupBoxHeader"
        Me.GroupBoxHeader.Size = New System.Drawing.Size(1066, 215)
        Me.GroupBoxHeader.TabIndex = 0
        Me.GroupBoxHeader.TabStop = False
        '
        'PanelSaveUserPassword
        '
        Me.PanelSaveUserPassword.BackColor = System.Drawing.Color.LightBlue
        Me.PanelSaveUserPassword.Controls.Add(Me.PictureBox3)
        Me.PanelSaveUserPassword.Controls.Add(Me.ButtonPanelSaveUserPassword)
        Me.PanelSaveUserPassword.Controls.Add(Me.TextBoxSaveUserPassword)
        Me.PanelSaveUserPassword.Controls.Add(Me.Label40)
        Me.PanelSaveUserPassword.Location = New System.Drawing.Point(482, 64)
        Me.PanelSaveUserPassword.Name = "PanelSaveUserPassword"
        Me.PanelSaveUserPassword.Size = New System.Drawing.Size(309, 121)
        Me.PanelSaveUserPassword.TabIndex = 104
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(287, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLAlreadyBilledQty)
        Me.PictureBox3.TabIndex = 98
        Me.PictureBox3.TabStop = False
        '
        'ButtonPanelSaveUserPassword
        '
        Me.ButtonPanelSaveUserPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPanelSaveUserPassword.Location = New System.Drawing.Point(194, 83)
        Me.ButtonPanelSaveUserPassword.Name = "ButtonPanelSaveUserPassword"
        Me.ButtonPanelSaveUserPassword.Size = New System.Drawing.Size(75, COLSec_Qty)
        Me.ButtonPanelSaveUserPassword.TabIndex = 5
        Me.ButtonPanelSaveUserPassword.Text = "Click"
        Me.ButtonPanelSaveUserPassword.UseVisualStyleBackColor = True
        '
        'TextBoxSaveUserPassword
        '
        Me.TextBoxSaveUserPassword.Location = New System.Drawing.Point(77, 48)
        Me.TextBoxSaveUserPassword.Name = "TextBoxSaveUserPassword"
        Me.TextBoxSaveUserPassword.Size = New System.Drawing.Size(154, COLAct_Qty)
        Me.TextBoxSaveUserPassword.TabIndex = 3
        Me.TextBoxSaveUserPassword.UseSystemPasswordChar = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(COLCSTPer, COLBalQty)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(247, 16)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "Please Enter the User Password ..."
        '
        'PanelForCreditAccess
        '
        Me.PanelForCreditAccess.BackColor = System.Drawing.Color.LightBlue
        Me.PanelForCreditAccess.Controls.Add(Me.PictureBox4)
        Me.PanelForCreditAccess.Controls.Add(Me.ButtonCreditAccess)
        Me.PanelForCreditAccess.Controls.Add(Me.TextBoxUserPsw)
        Me.PanelForCreditAccess.Controls.Add(Me.Label39)
        Me.PanelForCreditAccess.Location = New System.Drawing.Point(503, 88)
        Me.PanelForCreditAccess.Name = "PanelForCreditAccess"
        Me.PanelForCreditAccess.Size = New System.Drawing.Size(309, 121)
        Me.PanelForCreditAccess.TabIndex = 103
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(289, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLAlreadyBilledQty)
        Me.PictureBox4.TabIndex = 99
        Me.PictureBox4.TabStop = False
        '
        'ButtonCreditAccess
        '
        Me.ButtonCreditAccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCreditAccess.Location = New System.Drawing.Point(194, 83)
        Me.ButtonCreditAccess.Name = "ButtonCreditAccess"
        Me.ButtonCreditAccess.Size = New System.Drawing.Size(75, COLSec_Qty)
        Me.ButtonCreditAccess.TabIndex = 5
        Me.ButtonCreditAccess.Text = "Click"
        Me.ButtonCreditAccess.UseVisualStyleBackColor = True
        '
        'TextBoxUserPsw
        '
        Me.TextBoxUserPsw.Location = New System.Drawing.Point(77, 48)
        Me.TextBoxUserPsw.Name = "TextBoxUserPsw"
        Me.TextBoxUserPsw.Size = New System.Drawing.Size(154, COLAct_Qty)
        Me.TextBoxUserPsw.TabIndex = 3
        Me.TextBoxUserPsw.UseSystemPasswordChar = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(COLCSTPer, COLBalQty)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(247, 16)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Please Enter the User Password ..."
        '
        'txtboxrepeat
        '
        Me.txtboxrepeat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxrepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxrepeat.Location = New System.Drawing.Point(411, 135)
        Me.txtboxrepeat.MaxLength = COLProcessRateinAED
        Me.txtboxrepeat.Name = "txtboxrepeat"
        Me.txtboxrepeat.Size = New System.Drawing.Size(81, COLAct_Qty)
        Me.txtboxrepeat.TabIndex = COLProcessRateinAED
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(311, 137)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(101, COLAct_PurchaseRate)
        Me.Label37.TabIndex = COLCSTPer
        Me.Label37.Text = "Repeat Sales Bill"
        '
        'CheckBoxAllDC
        '
        Me.CheckBoxAllDC.AutoSize = True
        Me.CheckBoxAllDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAllDC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBoxAllDC.Location = New System.Drawing.Point(63, 139)
        Me.CheckBoxAllDC.Name = "CheckBoxAllDC"
        Me.CheckBoxAllDC.Size = New System.Drawing.Size(COLAct_PurchaseRate, COLMRP)
        Me.CheckBoxAllDC.TabIndex = 105
        Me.CheckBoxAllDC.TabStop = False
        Me.CheckBoxAllDC.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(593, 183)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(COLSec_Unit, 8)
        Me.Label36.TabIndex = COLProcessRate
        Me.Label36.Text = "*"
        '
        'lblSalesLedger
        '
        Me.lblSalesLedger.AutoSize = True
        Me.lblSalesLedger.BackColor = System.Drawing.Color.Transparent
        Me.lblSalesLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.lblSalesLedger.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSalesLedger.Location = New System.Drawing.Point(523, 188)
        Me.lblSalesLedger.Name = "lblSalesLedger"
        Me.lblSalesLedger.Size = New System.Drawing.Size(80, COLAct_PurchaseRate)
        Me.lblSalesLedger.TabIndex = 0
        Me.lblSalesLedger.Text = "Sales Ledger"
        '
        'LabelDepart
        '
        Me.LabelDepart.AutoSize = True
        Me.LabelDepart.BackColor = System.Drawing.Color.Transparent
        Me.LabelDepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelDepart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDepart.Location = New System.Drawing.Point(528, 160)
        Me.LabelDepart.Name = "LabelDepart"
        Me.LabelDepart.Size = New System.Drawing.Size(72, COLAct_PurchaseRate)
        Me.LabelDepart.TabIndex = 0
        Me.LabelDepart.Text = "Department"
        '
        'txtContactNo
        '
        Me.txtContactNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactNo.Location = New System.Drawing.Point(367, 160)
        Me.txtContactNo.MaxLength = 50
        Me.txtContactNo.Name = "txtContactNo"
        Me.txtContactNo.Size = New System.Drawing.Size(149, COLAct_Qty)
        Me.txtContactNo.TabIndex = COLPri_Rate
        '
        'txtSalesLedgerPer
        '
        Me.txtSalesLedgerPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalesLedgerPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtSalesLedgerPer.Location = New System.Drawing.Point(787, 187)
        Me.txtSalesLedgerPer.MaxLength = COLProcessRateinAED
        Me.txtSalesLedgerPer.Name = "txtSalesLedgerPer"
        Me.txtSalesLedgerPer.ReadOnly = True
        Me.txtSalesLedgerPer.Size = New System.Drawing.Size(COLSerial, COLAct_Qty)
        Me.txtSalesLedgerPer.TabIndex = 6
        '
        'txtSalesLedger
        '
        Me.txtSalesLedger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalesLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtSalesLedger.Location = New System.Drawing.Point(614, 186)
        Me.txtSalesLedger.MaxLength = COLProcessRateinAED
        Me.txtSalesLedger.Name = "txtSalesLedger"
        Me.txtSalesLedger.Size = New System.Drawing.Size(149, COLAct_Qty)
        Me.txtSalesLedger.TabIndex = 6
        '
        'TextBoxDepart
        '
        Me.TextBoxDepart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxDepart.Location = New System.Drawing.Point(613, 160)
        Me.TextBoxDepart.MaxLength = COLProcessRateinAED
        Me.TextBoxDepart.Name = "TextBoxDepart"
        Me.TextBoxDepart.Size = New System.Drawing.Size(150, COLAct_Qty)
        Me.TextBoxDepart.TabIndex = 6
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPerson.Location = New System.Drawing.Point(88, 160)
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(172, COLAct_Qty)
        Me.txtContactPerson.TabIndex = COLAct_Rate
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(293, 163)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(67, COLAct_PurchaseRate)
        Me.Label33.TabIndex = COLRateinAED
        Me.Label33.Text = "Contact No"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(-2, 162)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, COLAct_PurchaseRate)
        Me.Label34.TabIndex = COLSec_Rate
        Me.Label34.Text = "Contact Person"
        '
        'TxtPaymentDetails
        '
        Me.TxtPaymentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPaymentDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.TxtPaymentDetails.Enabled = False
        Me.TxtPaymentDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPaymentDetails.Location = New System.Drawing.Point(613, COLGSTPer)
        Me.TxtPaymentDetails.MaxLength = 50
        Me.TxtPaymentDetails.Name = "TxtPaymentDetails"
        Me.TxtPaymentDetails.Size = New System.Drawing.Size(150, COLAct_Qty)
        Me.TxtPaymentDetails.TabIndex = COLAct_Qty
        Me.TxtPaymentDetails.TabStop = False
        '
        'ButtonLoadAll
        '
        Me.ButtonLoadAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLoadAll.Location = New System.Drawing.Point(395, 184)
        Me.ButtonLoadAll.Name = "ButtonLoadAll"
        Me.ButtonLoadAll.Size = New System.Drawing.Size(87, COLPri_Rate)
        Me.ButtonLoadAll.TabIndex = COLAct_Unit
        Me.ButtonLoadAll.Text = "Load All DCs"
        Me.ButtonLoadAll.UseVisualStyleBackColor = True
        '
        'ChkItemFromQuotation
        '
        Me.ChkItemFromQuotation.AutoSize = True
        Me.ChkItemFromQuotation.Enabled = False
        Me.ChkItemFromQuotation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkItemFromQuotation.ForeColor = System.Drawing.Color.Blue
        Me.ChkItemFromQuotation.Location = New System.Drawing.Point(835, 187)
        Me.ChkItemFromQuotation.Name = "ChkItemFromQuotation"
        Me.ChkItemFromQuotation.Size = New System.Drawing.Size(207, COLAlreadyBilledQty)
        Me.ChkItemFromQuotation.TabIndex = 0
        Me.ChkItemFromQuotation.Text = "Get Products from Quotation"
        Me.ChkItemFromQuotation.UseVisualStyleBackColor = True
        '
        'LabelFromInvoice
        '
        Me.LabelFromInvoice.AutoSize = True
        Me.LabelFromInvoice.BackColor = System.Drawing.Color.Transparent
        Me.LabelFromInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFromInvoice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelFromInvoice.Location = New System.Drawing.Point(165, 188)
        Me.LabelFromInvoice.Name = "LabelFromInvoice"
        Me.LabelFromInvoice.Size = New System.Drawing.Size(79, COLAct_PurchaseRate)
        Me.LabelFromInvoice.TabIndex = COLOrderedQty
        Me.LabelFromInvoice.Text = "Sales Invoice"
        '
        'ComboBoxInvoice
        '
        Me.ComboBoxInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxInvoice.FormattingEnabled = True
        Me.ComboBoxInvoice.Items.AddRange(New Object() {"General", "From Sales Order", "From Delivery Challan", "From Proforma Invoice"})
        Me.ComboBoxInvoice.Location = New System.Drawing.Point(246, 185)
        Me.ComboBoxInvoice.Name = "ComboBoxInvoice"
        Me.ComboBoxInvoice.Size = New System.Drawing.Size(143, COLSec_Qty)
        Me.ComboBoxInvoice.TabIndex = 9
        '
        'GrpInvoiceType
        '
        Me.GrpInvoiceType.Controls.Add(Me.RbtExport)
        Me.GrpInvoiceType.Controls.Add(Me.RbtLocal)
        Me.GrpInvoiceType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpInvoiceType.Location = New System.Drawing.Point(8, 4)
        Me.GrpInvoiceType.Name = "GrpInvoiceType"
        Me.GrpInvoiceType.Size = New System.Drawing.Size(138, COLDiscountPer)
        Me.GrpInvoiceType.TabIndex = 0
        Me.GrpInvoiceType.TabStop = False
        Me.GrpInvoiceType.Text = "Invoice Type"
        '
        'RbtExport
        '
        Me.RbtExport.AutoSize = True
        Me.RbtExport.Location = New System.Drawing.Point(76, COLOtherDesc)
        Me.RbtExport.Name = "RbtExport"
        Me.RbtExport.Size = New System.Drawing.Size(60, COLAlreadyBilledQty)
        Me.RbtExport.TabIndex = 2
        Me.RbtExport.TabStop = True
        Me.RbtExport.Text = "Export"
        Me.RbtExport.UseVisualStyleBackColor = True
        '
        'RbtLocal
        '
        Me.RbtLocal.AutoSize = True
        Me.RbtLocal.Checked = True
        Me.RbtLocal.Location = New System.Drawing.Point(COLSec_PurchaseRate, COLAct_Unit)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(55, COLAlreadyBilledQty)
        Me.RbtLocal.TabIndex = 1
        Me.RbtLocal.TabStop = True
        Me.RbtLocal.Text = "Local"
        Me.RbtLocal.UseVisualStyleBackColor = True
        '
        'TextBoxPaymentTerms
        '
        Me.TextBoxPaymentTerms.Enabled = False
        Me.TextBoxPaymentTerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPaymentTerms.FormattingEnabled = True
        Me.TextBoxPaymentTerms.Location = New System.Drawing.Point(613, 58)
        Me.TextBoxPaymentTerms.Name = "TextBoxPaymentTerms"
        Me.TextBoxPaymentTerms.Size = New System.Drawing.Size(150, COLSec_Qty)
        Me.TextBoxPaymentTerms.TabIndex = COLMRP
        Me.TextBoxPaymentTerms.TabStop = False
        '
        'txtCommission
        '
        Me.txtCommission.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommission.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommission.Location = New System.Drawing.Point(907, 158)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(57, COLAct_Qty)
        Me.txtCommission.TabIndex = COLAlreadyBilledQty
        '
        'TextBoxSalesMan
        '
        Me.TextBoxSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSalesMan.Location = New System.Drawing.Point(970, 158)
        Me.TextBoxSalesMan.Name = "TextBoxSalesMan"
        Me.TextBoxSalesMan.Size = New System.Drawing.Size(89, COLAct_Qty)
        Me.TextBoxSalesMan.TabIndex = COLBalQty
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Enabled = False
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(540, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, COLAct_PurchaseRate)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Pay. Terms"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(64, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(COLSec_Unit, COLOtherDesc)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "*"
        '
        'LblWarehouse
        '
        Me.LblWarehouse.AutoSize = True
        Me.LblWarehouse.BackColor = System.Drawing.Color.Transparent
        Me.LblWarehouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWarehouse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblWarehouse.Location = New System.Drawing.Point(2, 89)
        Me.LblWarehouse.Name = "LblWarehouse"
        Me.LblWarehouse.Size = New System.Drawing.Size(70, COLAct_PurchaseRate)
        Me.LblWarehouse.TabIndex = 0
        Me.LblWarehouse.Text = "Warehouse"
        '
        'TxtWarehouse
        '
        Me.TxtWarehouse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWarehouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtWarehouse.Location = New System.Drawing.Point(88, 86)
        Me.TxtWarehouse.MaxLength = 50
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(430, COLAct_Qty)
        Me.TxtWarehouse.TabIndex = 7
        '
        'LabelBank
        '
        Me.LabelBank.AutoSize = True
        Me.LabelBank.BackColor = System.Drawing.Color.Transparent
        Me.LabelBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBank.Location = New System.Drawing.Point(2, 188)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(COLGSTPer, COLAct_PurchaseRate)
        Me.LabelBank.TabIndex = 0
        Me.LabelBank.Text = "Bank"
        '
        'TxtBank
        '
        Me.TxtBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBank.Location = New System.Drawing.Point(88, 184)
        Me.TxtBank.MaxLength = 50
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.Size = New System.Drawing.Size(76, COLAct_Qty)
        Me.TxtBank.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(706, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(COLSec_Unit, 8)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(776, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, COLAct_PurchaseRate)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Commission % && Amt"
        '
        'txtSalesMan
        '
        Me.txtSalesMan.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalesMan.Location = New System.Drawing.Point(935, 133)
        Me.txtSalesMan.MaxLength = 250
        Me.txtSalesMan.Name = "txtSalesMan"
        Me.txtSalesMan.Size = New System.Drawing.Size(124, COLAct_Qty)
        Me.txtSalesMan.TabIndex = COLOrderedQty
        '
        'lblSalesMan
        '
        Me.lblSalesMan.AutoSize = True
        Me.lblSalesMan.BackColor = System.Drawing.Color.Transparent
        Me.lblSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesMan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSalesMan.Location = New System.Drawing.Point(871, 135)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.Size = New System.Drawing.Size(66, COLAct_PurchaseRate)
        Me.lblSalesMan.TabIndex = 0
        Me.lblSalesMan.Text = "Sales Man"
        '
        'txtExRate
        '
        Me.txtExRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExRate.Location = New System.Drawing.Point(723, COLOtherDesc)
        Me.txtExRate.MaxLength = 50
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(COLSGSTPer, COLAct_Qty)
        Me.txtExRate.TabIndex = COLSec_Unit
        '
        'LblPaydetails
        '
        Me.LblPaydetails.AutoSize = True
        Me.LblPaydetails.BackColor = System.Drawing.Color.Transparent
        Me.LblPaydetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPaydetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPaydetails.Location = New System.Drawing.Point(545, COLSGSTDesc)
        Me.LblPaydetails.Name = "LblPaydetails"
        Me.LblPaydetails.Size = New System.Drawing.Size(49, COLAct_PurchaseRate)
        Me.LblPaydetails.TabIndex = 0
        Me.LblPaydetails.Text = "Pay Ref"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(663, COLPri_Unit)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, COLAct_PurchaseRate)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Ex Rate"
        '
        'TxtCmpyBranch
        '
        Me.TxtCmpyBranch.BackColor = System.Drawing.SystemColors.Info
        Me.TxtCmpyBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCmpyBranch.Enabled = False
        Me.TxtCmpyBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCmpyBranch.Location = New System.Drawing.Point(200, COLPri_Unit)
        Me.TxtCmpyBranch.MaxLength = 50
        Me.TxtCmpyBranch.Name = "TxtCmpyBranch"
        Me.TxtCmpyBranch.ReadOnly = True
        Me.TxtCmpyBranch.Size = New System.Drawing.Size(316, COLAct_Qty)
        Me.TxtCmpyBranch.TabIndex = 0
        Me.TxtCmpyBranch.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(148, COLAct_PurchaseRate)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(ColProductSalesRate, COLAct_PurchaseRate)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Branch"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(588, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(COLSec_Unit, 8)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "*"
        '
        'txtCurrency
        '
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrency.Location = New System.Drawing.Point(614, COLOtherDesc)
        Me.txtCurrency.MaxLength = 50
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(49, COLAct_Qty)
        Me.txtCurrency.TabIndex = COLPri_Unit
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.lblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCurrency.Location = New System.Drawing.Point(540, COLPri_Unit)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(55, COLAct_PurchaseRate)
        Me.lblCurrency.TabIndex = 0
        Me.lblCurrency.Text = "Currency"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtOrderNo.Enabled = False
        Me.txtOrderNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNo.Location = New System.Drawing.Point(613, 135)
        Me.txtOrderNo.MaxLength = 50
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(150, COLAct_Qty)
        Me.txtOrderNo.TabIndex = COLAct_PurchaseRate
        Me.txtOrderNo.TabStop = False
        '
        'lblOrderNo
        '
        Me.lblOrderNo.AutoSize = True
        Me.lblOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOrderNo.Enabled = False
        Me.lblOrderNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.ForeColor = System.Drawing.Color.Black
        Me.lblOrderNo.Location = New System.Drawing.Point(509, 138)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(88, COLSec_Unit)
        Me.lblOrderNo.TabIndex = 0
        Me.lblOrderNo.Text = "Order Ref. /Dt"
        '
        'PanelSalRateQcRate
        '
        Me.PanelSalRateQcRate.BackColor = System.Drawing.Color.White
        Me.PanelSalRateQcRate.Controls.Add(Me.Label1)
        Me.PanelSalRateQcRate.Controls.Add(Me.LabelSalRateQcRate)
        Me.PanelSalRateQcRate.Location = New System.Drawing.Point(531, 85)
        Me.PanelSalRateQcRate.Name = "PanelSalRateQcRate"
        Me.PanelSalRateQcRate.Size = New System.Drawing.Size(232, COLPri_Qty)
        Me.PanelSalRateQcRate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, COLAct_PurchaseRate)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sales/Quote :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSalRateQcRate
        '
        Me.LabelSalRateQcRate.BackColor = System.Drawing.Color.LavenderBlush
        Me.LabelSalRateQcRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelSalRateQcRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSalRateQcRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelSalRateQcRate.Location = New System.Drawing.Point(82, 2)
        Me.LabelSalRateQcRate.Name = "LabelSalRateQcRate"
        Me.LabelSalRateQcRate.Size = New System.Drawing.Size(150, COLBalQty)
        Me.LabelSalRateQcRate.TabIndex = 0
        '
        'TextBoxStockQty
        '
        Me.TextBoxStockQty.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxStockQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxStockQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxStockQty.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxStockQty.Location = New System.Drawing.Point(613, 109)
        Me.TextBoxStockQty.MaxLength = 50
        Me.TextBoxStockQty.Name = "TextBoxStockQty"
        Me.TextBoxStockQty.ReadOnly = True
        Me.TextBoxStockQty.Size = New System.Drawing.Size(150, COLAct_Qty)
        Me.TextBoxStockQty.TabIndex = 0
        Me.TextBoxStockQty.TabStop = False
        Me.TextBoxStockQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelStockQty
        '
        Me.LabelStockQty.AutoSize = True
        Me.LabelStockQty.BackColor = System.Drawing.Color.Transparent
        Me.LabelStockQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelStockQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelStockQty.Location = New System.Drawing.Point(540, 110)
        Me.LabelStockQty.Name = "LabelStockQty"
        Me.LabelStockQty.Size = New System.Drawing.Size(57, COLAct_PurchaseRate)
        Me.LabelStockQty.TabIndex = 0
        Me.LabelStockQty.Text = "Stock Qty"
        '
        'LabelPayMode
        '
        Me.LabelPayMode.AutoSize = True
        Me.LabelPayMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelPayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayMode.Location = New System.Drawing.Point(340, COLIGSTDesc)
        Me.LabelPayMode.Name = "LabelPayMode"
        Me.LabelPayMode.Size = New System.Drawing.Size(62, COLAct_PurchaseRate)
        Me.LabelPayMode.TabIndex = 0
        Me.LabelPayMode.Text = "Pay Mode"
        '
        'ComboBoxPayMode
        '
        Me.ComboBoxPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPayMode.FormattingEnabled = True
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"Cash", "NEFT/IMPS/RTGS", "Cheque", "Credit"})
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(408, COLExcisePer)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(108, COLSec_Qty)
        Me.ComboBoxPayMode.TabIndex = 0
        '
        'PanelinvoiceRate
        '
        Me.PanelinvoiceRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelinvoiceRate.Controls.Add(Me.DataGridPreviousrate)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice4)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice3)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice2)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice1)
        Me.PanelinvoiceRate.Location = New System.Drawing.Point(769, COLProcessRate)
        Me.PanelinvoiceRate.Name = "PanelinvoiceRate"
        Me.PanelinvoiceRate.Size = New System.Drawing.Size(290, 101)
        Me.PanelinvoiceRate.TabIndex = 0
        '
        'DataGridPreviousrate
        '
        DefaultCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DefaultCellStyle7.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        DefaultCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DefaultCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DefaultCellStyle7.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridPreviousrate.AlternatingRowsDefaultCellStyle = DefaultCellStyle7
        Me.DataGridPreviousrate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridPreviousrate.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridPreviousrate.BackgroundColor = System.Drawing.SystemColors.Info
        ColumnHeadersStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        ColumnHeadersStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ColumnHeadersStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ColumnHeadersStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        ColumnHeadersStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        ColumnHeadersStyle7.SelectionForeColor = System.Drawing.SystemColors.Desktop
        ColumnHeadersStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridPreviousrate.ColumnHeadersDefaultCellStyle = ColumnHeadersStyle7
        Me.DataGridPreviousrate.ColumnHeadersHeight = COLBalQty
        Me.DataGridPreviousrate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridPreviousrate.ColumnHeadersVisible = False
        DefaultCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DefaultCellStyle8.BackColor = System.Drawing.SystemColors.Info
        DefaultCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DefaultCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DefaultCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Info
        DefaultCellStyle8.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DefaultCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridPreviousrate.DefaultCellStyle = DefaultCellStyle8
        Me.DataGridPreviousrate.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridPreviousrate.GridColor = System.Drawing.SystemColors.Window
        Me.DataGridPreviousrate.Location = New System.Drawing.Point(-3, -1)
        Me.DataGridPreviousrate.Name = "DataGridPreviousrate"
        Me.DataGridPreviousrate.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.DataGridPreviousrate.RowHeadersVisible = False
        Me.DataGridPreviousrate.RowHeadersWidth = 1000
        Me.DataGridPreviousrate.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        RowsDefaultCellStyle7.Font = New System.Drawing.Font("Verdana", 7.25!, System.Drawing.FontStyle.Bold)
        Me.DataGridPreviousrate.RowsDefaultCellStyle = RowsDefaultCellStyle7
        Me.DataGridPreviousrate.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridPreviousrate.Size = New System.Drawing.Size(292, 101)
        Me.DataGridPreviousrate.TabIndex = 2
        '
        'PanelInvoice4
        '
        Me.PanelInvoice4.BackColor = System.Drawing.Color.LavenderBlush
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice41)
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice43)
        Me.PanelInvoice4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PanelInvoice4.Location = New System.Drawing.Point(-1, 77)
        Me.PanelInvoice4.Name = "PanelInvoice4"
        Me.PanelInvoice4.Size = New System.Drawing.Size(269, COLSec_Qty)
        Me.PanelInvoice4.TabIndex = 0
        '
        'Labelinvoice41
        '
        Me.Labelinvoice41.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice41.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        Me.Labelinvoice41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice41.Location = New System.Drawing.Point(7, 3)
        Me.Labelinvoice41.Name = "Labelinvoice41"
        Me.Labelinvoice41.Size = New System.Drawing.Size(139, COLSec_PurchaseRate)
        Me.Labelinvoice41.TabIndex = 0
        Me.Labelinvoice41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelinvoice43
        '
        Me.Labelinvoice43.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice43.Location = New System.Drawing.Point(124, 3)
        Me.Labelinvoice43.Name = "Labelinvoice43"
        Me.Labelinvoice43.Size = New System.Drawing.Size(146, COLSec_PurchaseRate)
        Me.Labelinvoice43.TabIndex = 0
        Me.Labelinvoice43.Text = "0.00"
        Me.Labelinvoice43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelInvoice3
        '
        Me.PanelInvoice3.BackColor = System.Drawing.Color.Moccasin
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice31)
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice33)
        Me.PanelInvoice3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PanelInvoice3.Location = New System.Drawing.Point(-1, 51)
        Me.PanelInvoice3.Name = "PanelInvoice3"
        Me.PanelInvoice3.Size = New System.Drawing.Size(269, COLSec_Qty)
        Me.PanelInvoice3.TabIndex = 0
        '
        'Labelinvoice31
        '
        Me.Labelinvoice31.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Labelinvoice31.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        Me.Labelinvoice31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice31.Location = New System.Drawing.Point(7, 3)
        Me.Labelinvoice31.Name = "Labelinvoice31"
        Me.Labelinvoice31.Size = New System.Drawing.Size(137, COLSec_PurchaseRate)
        Me.Labelinvoice31.TabIndex = 0
        Me.Labelinvoice31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelinvoice33
        '
        Me.Labelinvoice33.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice33.Location = New System.Drawing.Point(124, 3)
        Me.Labelinvoice33.Name = "Labelinvoice33"
        Me.Labelinvoice33.Size = New System.Drawing.Size(146, COLSec_PurchaseRate)
        Me.Labelinvoice33.TabIndex = 0
        Me.Labelinvoice33.Text = "0.00"
        Me.Labelinvoice33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelInvoice2
        '
        Me.PanelInvoice2.BackColor = System.Drawing.Color.LavenderBlush
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice21)
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice23)
        Me.PanelInvoice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PanelInvoice2.Location = New System.Drawing.Point(-1, COLAct_Rate)
        Me.PanelInvoice2.Name = "PanelInvoice2"
        Me.PanelInvoice2.Size = New System.Drawing.Size(268, COLSec_Qty)
        Me.PanelInvoice2.TabIndex = 0
        '
        'Labelinvoice21
        '
        Me.Labelinvoice21.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice21.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        Me.Labelinvoice21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice21.Location = New System.Drawing.Point(7, 3)
        Me.Labelinvoice21.Name = "Labelinvoice21"
        Me.Labelinvoice21.Size = New System.Drawing.Size(136, COLSec_PurchaseRate)
        Me.Labelinvoice21.TabIndex = 0
        Me.Labelinvoice21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelinvoice23
        '
        Me.Labelinvoice23.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice23.Location = New System.Drawing.Point(124, 3)
        Me.Labelinvoice23.Name = "Labelinvoice23"
        Me.Labelinvoice23.Size = New System.Drawing.Size(147, COLSec_PurchaseRate)
        Me.Labelinvoice23.TabIndex = 0
        Me.Labelinvoice23.Text = "0.00"
        Me.Labelinvoice23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelInvoice1
        '
        Me.PanelInvoice1.BackColor = System.Drawing.Color.Moccasin
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice11)
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice13)
        Me.PanelInvoice1.Location = New System.Drawing.Point(-1, -1)
        Me.PanelInvoice1.Name = "PanelInvoice1"
        Me.PanelInvoice1.Size = New System.Drawing.Size(268, COLSec_Qty)
        Me.PanelInvoice1.TabIndex = 0
        '
        'Labelinvoice11
        '
        Me.Labelinvoice11.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice11.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        Me.Labelinvoice11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice11.Location = New System.Drawing.Point(7, 3)
        Me.Labelinvoice11.Name = "Labelinvoice11"
        Me.Labelinvoice11.Size = New System.Drawing.Size(134, COLSec_PurchaseRate)
        Me.Labelinvoice11.TabIndex = 0
        Me.Labelinvoice11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelinvoice13
        '
        Me.Labelinvoice13.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice13.Location = New System.Drawing.Point(124, 3)
        Me.Labelinvoice13.Name = "Labelinvoice13"
        Me.Labelinvoice13.Size = New System.Drawing.Size(147, COLSec_PurchaseRate)
        Me.Labelinvoice13.TabIndex = 0
        Me.Labelinvoice13.Text = "0.00"
        Me.Labelinvoice13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNameError
        '
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(COLIGSTDesc, 63)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(COLSec_Unit, COLOtherDesc)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'LabelPreviousPriceDetails
        '
        Me.LabelPreviousPriceDetails.AutoSize = True
        Me.LabelPreviousPriceDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPreviousPriceDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPreviousPriceDetails.Location = New System.Drawing.Point(828, 9)
        Me.LabelPreviousPriceDetails.Name = "LabelPreviousPriceDetails"
        Me.LabelPreviousPriceDetails.Size = New System.Drawing.Size(160, COLAct_PurchaseRate)
        Me.LabelPreviousPriceDetails.TabIndex = 0
        Me.LabelPreviousPriceDetails.Text = "Previous Sales Price Details"
        '
        'DateTimePickerRefDate
        '
        Me.DateTimePickerRefDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerRefDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerRefDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRefDate.Location = New System.Drawing.Point(781, 135)
        Me.DateTimePickerRefDate.Name = "DateTimePickerRefDate"
        Me.DateTimePickerRefDate.Size = New System.Drawing.Size(89, COLAct_Qty)
        Me.DateTimePickerRefDate.TabIndex = 16
        '
        'LabelBranch
        '
        Me.LabelBranch.AutoSize = True
        Me.LabelBranch.BackColor = System.Drawing.Color.Transparent
        Me.LabelBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBranch.Location = New System.Drawing.Point(6, 136)
        Me.LabelBranch.Name = "LabelBranch"
        Me.LabelBranch.Size = New System.Drawing.Size(49, COLAct_PurchaseRate)
        Me.LabelBranch.TabIndex = 0
        Me.LabelBranch.Text = "Ship To"
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranch.Location = New System.Drawing.Point(88, 135)
        Me.TextBoxBranch.MaxLength = 250
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.Size = New System.Drawing.Size(213, COLAct_Qty)
        Me.TextBoxBranch.TabIndex = 8
        '
        'LabelBillDate
        '
        Me.LabelBillDate.AutoSize = True
        Me.LabelBillDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelBillDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBillDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBillDate.Location = New System.Drawing.Point(156, COLIGSTDesc)
        Me.LabelBillDate.Name = "LabelBillDate"
        Me.LabelBillDate.Size = New System.Drawing.Size(53, COLAct_PurchaseRate)
        Me.LabelBillDate.TabIndex = 0
        Me.LabelBillDate.Text = "Bill Date"
        '
        'TextboxBillNo
        '
        Me.TextboxBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxBillNo.Location = New System.Drawing.Point(88, COLCGSTDesc)
        Me.TextboxBillNo.MaxLength = 50
        Me.TextboxBillNo.Name = "TextboxBillNo"
        Me.TextboxBillNo.Size = New System.Drawing.Size(57, COLAct_Qty)
        Me.TextboxBillNo.TabIndex = 0
        '
        'LabelAddress
        '
        Me.LabelAddress.AutoSize = True
        Me.LabelAddress.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress.Location = New System.Drawing.Point(2, 114)
        Me.LabelAddress.Name = "LabelAddress"
        Me.LabelAddress.Size = New System.Drawing.Size(51, COLAct_PurchaseRate)
        Me.LabelAddress.TabIndex = 0
        Me.LabelAddress.Text = "Address"
        '
        'LabelBillNo
        '
        Me.LabelBillNo.AutoSize = True
        Me.LabelBillNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelBillNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBillNo.Location = New System.Drawing.Point(2, COLIGSTDesc)
        Me.LabelBillNo.Name = "LabelBillNo"
        Me.LabelBillNo.Size = New System.Drawing.Size(ColProductSalesRate, COLAct_PurchaseRate)
        Me.LabelBillNo.TabIndex = 0
        Me.LabelBillNo.Text = "Bill  No"
        '
        'TextBoxAddress
        '
        Me.TextBoxAddress.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress.Enabled = False
        Me.TextBoxAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress.Location = New System.Drawing.Point(88, 110)
        Me.TextBoxAddress.MaxLength = 250
        Me.TextBoxAddress.Name = "TextBoxAddress"
        Me.TextBoxAddress.Size = New System.Drawing.Size(430, COLAct_Qty)
        Me.TextBoxAddress.TabIndex = 0
        Me.TextBoxAddress.TabStop = False
        '
        'TextBoxCustomerCode
        '
        Me.TextBoxCustomerCode.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCustomerCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomerCode.Enabled = False
        Me.TextBoxCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomerCode.Location = New System.Drawing.Point(88, 61)
        Me.TextBoxCustomerCode.MaxLength = 50
        Me.TextBoxCustomerCode.Name = "TextBoxCustomerCode"
        Me.TextBoxCustomerCode.Size = New System.Drawing.Size(57, COLAct_Qty)
        Me.TextBoxCustomerCode.TabIndex = 0
        Me.TextBoxCustomerCode.TabStop = False
        '
        'DateTimePickerBillDate
        '
        Me.DateTimePickerBillDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerBillDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBillDate.Location = New System.Drawing.Point(223, COLCGSTDesc)
        Me.DateTimePickerBillDate.Name = "DateTimePickerBillDate"
        Me.DateTimePickerBillDate.Size = New System.Drawing.Size(101, COLAct_Qty)
        Me.DateTimePickerBillDate.TabIndex = 0
        '
        'TextBoxCustomerName
        '
        Me.TextBoxCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomerName.Location = New System.Drawing.Point(151, 61)
        Me.TextBoxCustomerName.MaxLength = 250
        Me.TextBoxCustomerName.Name = "TextBoxCustomerName"
        Me.TextBoxCustomerName.Size = New System.Drawing.Size(367, COLAct_Qty)
        Me.TextBoxCustomerName.TabIndex = 6
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelName.Location = New System.Drawing.Point(2, 66)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(ColProductSalesRate, COLAct_PurchaseRate)
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = "Ledger"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label38.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label38.Location = New System.Drawing.Point(166, 519)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, COLSec_Unit)
        Me.Label38.TabIndex = COLDiscountPer
        Me.Label38.Text = "Print Format"
        '
        'CmbPrintFormat
        '
        Me.CmbPrintFormat.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPrintFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrintFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbPrintFormat.FormattingEnabled = True
        Me.CmbPrintFormat.Items.AddRange(New Object() {"One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", "Eleven"})
        Me.CmbPrintFormat.Location = New System.Drawing.Point(260, 514)
        Me.CmbPrintFormat.Name = "CmbPrintFormat"
        Me.CmbPrintFormat.Size = New System.Drawing.Size(87, COLSec_Qty)
        Me.CmbPrintFormat.TabIndex = 112
        '
        'CheckBoxRetailer
        '
        Me.CheckBoxRetailer.AutoSize = True
        Me.CheckBoxRetailer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxRetailer.Location = New System.Drawing.Point(81, 517)
        Me.CheckBoxRetailer.Name = "CheckBoxRetailer"
        Me.CheckBoxRetailer.Size = New System.Drawing.Size(81, COLSec_PurchaseRate)
        Me.CheckBoxRetailer.TabIndex = 111
        Me.CheckBoxRetailer.TabStop = False
        Me.CheckBoxRetailer.Text = "Net Rate"
        Me.CheckBoxRetailer.UseVisualStyleBackColor = True
        '
        'CheckBoxNetrate
        '
        Me.CheckBoxNetrate.AutoSize = True
        Me.CheckBoxNetrate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxNetrate.Location = New System.Drawing.Point(1082, 195)
        Me.CheckBoxNetrate.Name = "CheckBoxNetrate"
        Me.CheckBoxNetrate.Size = New System.Drawing.Size(143, COLSec_PurchaseRate)
        Me.CheckBoxNetrate.TabIndex = 110
        Me.CheckBoxNetrate.TabStop = False
        Me.CheckBoxNetrate.Text = "Net Rate Required"
        Me.CheckBoxNetrate.UseVisualStyleBackColor = True
        '
        'chckEway
        '
        Me.chckEway.AutoSize = True
        Me.chckEway.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chckEway.Location = New System.Drawing.Point(219, 497)
        Me.chckEway.Name = "chckEway"
        Me.chckEway.Size = New System.Drawing.Size(84, COLSec_PurchaseRate)
        Me.chckEway.TabIndex = COLSerial
        Me.chckEway.TabStop = False
        Me.chckEway.Text = "Eway Bill"
        Me.chckEway.UseVisualStyleBackColor = True
        '
        'ChkBoxRCATax
        '
        Me.ChkBoxRCATax.AutoSize = True
        Me.ChkBoxRCATax.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChkBoxRCATax.Location = New System.Drawing.Point(7, 517)
        Me.ChkBoxRCATax.Name = "ChkBoxRCATax"
        Me.ChkBoxRCATax.Size = New System.Drawing.Size(70, COLSec_PurchaseRate)
        Me.ChkBoxRCATax.TabIndex = 107
        Me.ChkBoxRCATax.TabStop = False
        Me.ChkBoxRCATax.Text = "RC Tax"
        Me.ChkBoxRCATax.UseVisualStyleBackColor = True
        '
        'CheckBoxRoundoff
        '
        Me.CheckBoxRoundoff.AutoSize = True
        Me.CheckBoxRoundoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(983, 448)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(90, COLAlreadyBilledQty)
        Me.CheckBoxRoundoff.TabIndex = 106
        Me.CheckBoxRoundoff.Text = "Round Off"
        Me.CheckBoxRoundoff.UseVisualStyleBackColor = True
        '
        'chkboxeinvoice
        '
        Me.chkboxeinvoice.AutoSize = True
        Me.chkboxeinvoice.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkboxeinvoice.Location = New System.Drawing.Point(155, 496)
        Me.chkboxeinvoice.Name = "chkboxeinvoice"
        Me.chkboxeinvoice.Size = New System.Drawing.Size(62, COLSec_PurchaseRate)
        Me.chkboxeinvoice.TabIndex = COLVouRef
        Me.chkboxeinvoice.TabStop = False
        Me.chkboxeinvoice.Text = "E-Inv"
        Me.chkboxeinvoice.UseVisualStyleBackColor = True
        '
        'cmbRoundOff
        '
        Me.cmbRoundOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRoundOff.FormattingEnabled = True
        Me.cmbRoundOff.Items.AddRange(New Object() {"+", "-"})
        Me.cmbRoundOff.Location = New System.Drawing.Point(975, 470)
        Me.cmbRoundOff.Name = "cmbRoundOff"
        Me.cmbRoundOff.Size = New System.Drawing.Size(COLCGSTDesc, COLSec_Qty)
        Me.cmbRoundOff.TabIndex = COLIGSTDesc
        '
        'txtRoundOff
        '
        Me.txtRoundOff.BackColor = System.Drawing.Color.White
        Me.txtRoundOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRoundOff.Enabled = False
        Me.txtRoundOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoundOff.Location = New System.Drawing.Point(1015, 471)
        Me.txtRoundOff.MaxLength = 50
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.Size = New System.Drawing.Size(61, COLAct_Qty)
        Me.txtRoundOff.TabIndex = COLSGSTPer
        Me.txtRoundOff.TabStop = False
        Me.txtRoundOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkwithpartno
        '
        Me.chkwithpartno.AutoSize = True
        Me.chkwithpartno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkwithpartno.Location = New System.Drawing.Point(81, 496)
        Me.chkwithpartno.Name = "chkwithpartno"
        Me.chkwithpartno.Size = New System.Drawing.Size(74, COLSec_PurchaseRate)
        Me.chkwithpartno.TabIndex = COLAmount
        Me.chkwithpartno.TabStop = False
        Me.chkwithpartno.Text = "Part No"
        Me.chkwithpartno.UseVisualStyleBackColor = True
        '
        'ChckQRcode
        '
        Me.ChckQRcode.AutoSize = True
        Me.ChckQRcode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChckQRcode.Location = New System.Drawing.Point(8, 495)
        Me.ChckQRcode.Name = "ChckQRcode"
        Me.ChckQRcode.Size = New System.Drawing.Size(75, COLSec_PurchaseRate)
        Me.ChckQRcode.TabIndex = COLIGSTPer
        Me.ChckQRcode.TabStop = False
        Me.ChckQRcode.Text = "QRCode"
        Me.ChckQRcode.UseVisualStyleBackColor = True
        '
        'lblRoundOff
        '
        Me.lblRoundOff.AutoSize = True
        Me.lblRoundOff.BackColor = System.Drawing.Color.Transparent
        Me.lblRoundOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoundOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblRoundOff.Location = New System.Drawing.Point(993, 450)
        Me.lblRoundOff.Name = "lblRoundOff"
        Me.lblRoundOff.Size = New System.Drawing.Size(0, COLAct_PurchaseRate)
        Me.lblRoundOff.TabIndex = COLSGSTDesc
        '
        'txtDispatchedBy
        '
        Me.txtDispatchedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDispatchedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDispatchedBy.Location = New System.Drawing.Point(828, 494)
        Me.txtDispatchedBy.Name = "txtDispatchedBy"
        Me.txtDispatchedBy.Size = New System.Drawing.Size(116, COLAct_Qty)
        Me.txtDispatchedBy.TabIndex = COLCSTPer
        '
        'txtExcise
        '
        Me.txtExcise.BackColor = System.Drawing.SystemColors.Info
        Me.txtExcise.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExcise.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExcise.Location = New System.Drawing.Point(494, 470)
        Me.txtExcise.MaxLength = 50
        Me.txtExcise.Name = "txtExcise"
        Me.txtExcise.ReadOnly = True
        Me.txtExcise.Size = New System.Drawing.Size(76, COLAct_Qty)
        Me.txtExcise.TabIndex = COLExcisePer
        Me.txtExcise.TabStop = False
        Me.txtExcise.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOrderedBy
        '
        Me.txtOrderedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderedBy.Location = New System.Drawing.Point(644, 495)
        Me.txtOrderedBy.Name = "txtOrderedBy"
        Me.txtOrderedBy.Size = New System.Drawing.Size(96, COLAct_Qty)
        Me.txtOrderedBy.TabIndex = COLProcessRateinAED
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(510, 450)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(COLCGSTPer, COLAct_PurchaseRate)
        Me.Label22.TabIndex = COLCGSTDesc
        Me.Label22.Text = "Cess"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalQty.Enabled = False
        Me.txtTotalQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalQty.Location = New System.Drawing.Point(77, 470)
        Me.txtTotalQty.MaxLength = 50
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(72, COLAct_Qty)
        Me.txtTotalQty.TabIndex = COLExciseLedger
        Me.txtTotalQty.TabStop = False
        Me.txtTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(66, 450)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, COLAct_PurchaseRate)
        Me.Label21.TabIndex = COLGSTPer
        Me.Label21.Text = "Total Quantity"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(266, 474)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(COLSec_Unit, COLMRP)
        Me.Label20.TabIndex = COLSec_Rate
        Me.Label20.Text = "-"
        '
        'txtBillDisc
        '
        Me.txtBillDisc.BackColor = System.Drawing.Color.White
        Me.txtBillDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBillDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillDisc.Location = New System.Drawing.Point(279, 470)
        Me.txtBillDisc.MaxLength = 50
        Me.txtBillDisc.Name = "txtBillDisc"
        Me.txtBillDisc.Size = New System.Drawing.Size(94, COLAct_Qty)
        Me.txtBillDisc.TabIndex = COLPri_Qty
        Me.txtBillDisc.TabStop = False
        Me.txtBillDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBillDisc
        '
        Me.lblBillDisc.BackColor = System.Drawing.Color.Transparent
        Me.lblBillDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillDisc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBillDisc.Location = New System.Drawing.Point(271, 450)
        Me.lblBillDisc.Name = "lblBillDisc"
        Me.lblBillDisc.Size = New System.Drawing.Size(111, COLAct_PurchaseRate)
        Me.lblBillDisc.TabIndex = COLPri_Rate
        Me.lblBillDisc.Text = "Bill Discount"
        Me.lblBillDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(871, 473)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLMRP)
        Me.Label31.TabIndex = COLBalQty
        Me.Label31.Text = "+"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(774, 473)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLMRP)
        Me.Label29.TabIndex = COLBalQty
        Me.Label29.Text = "+"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(680, 473)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLMRP)
        Me.Label3.TabIndex = COLBalQty
        Me.Label3.Text = "+"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(580, 450)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, COLAct_PurchaseRate)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Other Charges"
        '
        'TxtOtherCharge
        '
        Me.TxtOtherCharge.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOtherCharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOtherCharge.Enabled = False
        Me.TxtOtherCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOtherCharge.Location = New System.Drawing.Point(588, 470)
        Me.TxtOtherCharge.MaxLength = 50
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.ReadOnly = True
        Me.TxtOtherCharge.Size = New System.Drawing.Size(85, COLAct_Qty)
        Me.TxtOtherCharge.TabIndex = COLSec_PurchaseRate
        Me.TxtOtherCharge.TabStop = False
        Me.TxtOtherCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDup_Copies
        '
        Me.txtDup_Copies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDup_Copies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDup_Copies.Location = New System.Drawing.Point(1060, 494)
        Me.txtDup_Copies.MaxLength = 3
        Me.txtDup_Copies.Name = "txtDup_Copies"
        Me.txtDup_Copies.Size = New System.Drawing.Size(COLDiscAmt, COLAct_Qty)
        Me.txtDup_Copies.TabIndex = COLNetrate
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.LabelRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRemarks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelRemarks.Location = New System.Drawing.Point(301, 496)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(57, COLAct_PurchaseRate)
        Me.LabelRemarks.TabIndex = 0
        Me.LabelRemarks.Text = "Remarks"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRemarks.Location = New System.Drawing.Point(359, 494)
        Me.TextBoxRemarks.MaxLength = 150
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(232, COLAct_Qty)
        Me.TextBoxRemarks.TabIndex = COLSec_Qty
        '
        'ChkDuplicate
        '
        Me.ChkDuplicate.AutoSize = True
        Me.ChkDuplicate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkDuplicate.Location = New System.Drawing.Point(950, 496)
        Me.ChkDuplicate.Name = "ChkDuplicate"
        Me.ChkDuplicate.Size = New System.Drawing.Size(108, COLAlreadyBilledQty)
        Me.ChkDuplicate.TabIndex = COLAct_Rate
        Me.ChkDuplicate.TabStop = False
        Me.ChkDuplicate.Text = "Duplicate Copy"
        Me.ChkDuplicate.UseVisualStyleBackColor = True
        '
        'TextBoxNoOfCopies
        '
        Me.TextBoxNoOfCopies.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxNoOfCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNoOfCopies.Location = New System.Drawing.Point(1200, 493)
        Me.TextBoxNoOfCopies.MaxLength = 3
        Me.TextBoxNoOfCopies.Name = "TextBoxNoOfCopies"
        Me.TextBoxNoOfCopies.Size = New System.Drawing.Size(COLExciseLedger, COLAct_Qty)
        Me.TextBoxNoOfCopies.TabIndex = COLNetrate
        '
        'CheckBoxDirectPrint
        '
        Me.CheckBoxDirectPrint.AutoSize = True
        Me.CheckBoxDirectPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CheckBoxDirectPrint.Location = New System.Drawing.Point(1109, 495)
        Me.CheckBoxDirectPrint.Name = "CheckBoxDirectPrint"
        Me.CheckBoxDirectPrint.Size = New System.Drawing.Size(86, COLAlreadyBilledQty)
        Me.CheckBoxDirectPrint.TabIndex = COLAct_Rate
        Me.CheckBoxDirectPrint.TabStop = False
        Me.CheckBoxDirectPrint.Text = "Direct Print"
        Me.CheckBoxDirectPrint.UseVisualStyleBackColor = True
        '
        'GroupBoxAddDeleteRow
        '
        Me.GroupBoxAddDeleteRow.Controls.Add(Me.ButtonAddRow)
        Me.GroupBoxAddDeleteRow.Controls.Add(Me.ButtonDeleteRow)
        Me.GroupBoxAddDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDeleteRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDeleteRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDeleteRow.Location = New System.Drawing.Point(6, 445)
        Me.GroupBoxAddDeleteRow.Name = "GroupBoxAddDeleteRow"
        Me.GroupBoxAddDeleteRow.Size = New System.Drawing.Size(57, COLDiscAmt)
        Me.GroupBoxAddDeleteRow.TabIndex = 0
        Me.GroupBoxAddDeleteRow.TabStop = False
        '
        'ButtonAddRow
        '
        Me.ButtonAddRow.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAddRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAddRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonAddRow.ImageIndex = 7
        Me.ButtonAddRow.ImageList = imgIcon
        Me.ButtonAddRow.Location = New System.Drawing.Point(2, 8)
        Me.ButtonAddRow.Name = "ButtonAddRow"
        Me.ButtonAddRow.Size = New System.Drawing.Size(COLNetrate, COLAct_Qty)
        Me.ButtonAddRow.TabIndex = 0
        Me.ButtonAddRow.TabStop = False
        Me.ButtonAddRow.UseVisualStyleBackColor = False
        '
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDeleteRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonDeleteRow.ImageIndex = 8
        Me.ButtonDeleteRow.ImageList = imgIcon
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(COLProcessRateinAED, 8)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(COLNetrate, COLAct_Qty)
        Me.ButtonDeleteRow.TabIndex = 0
        Me.ButtonDeleteRow.TabStop = False
        '
        'LabelMinus
        '
        Me.LabelMinus.AutoSize = True
        Me.LabelMinus.BackColor = System.Drawing.Color.Transparent
        Me.LabelMinus.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelMinus.Location = New System.Drawing.Point(374, 474)
        Me.LabelMinus.Name = "LabelMinus"
        Me.LabelMinus.Size = New System.Drawing.Size(COLSec_Unit, COLMRP)
        Me.LabelMinus.TabIndex = 0
        Me.LabelMinus.Text = "-"
        '
        'LabelPlus1
        '
        Me.LabelPlus1.AutoSize = True
        Me.LabelPlus1.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlus1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlus1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPlus1.Location = New System.Drawing.Point(478, 473)
        Me.LabelPlus1.Name = "LabelPlus1"
        Me.LabelPlus1.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLMRP)
        Me.LabelPlus1.TabIndex = 0
        Me.LabelPlus1.Text = "+"
        '
        'LabelPlus2
        '
        Me.LabelPlus2.AutoSize = True
        Me.LabelPlus2.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlus2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlus2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPlus2.Location = New System.Drawing.Point(573, 473)
        Me.LabelPlus2.Name = "LabelPlus2"
        Me.LabelPlus2.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLMRP)
        Me.LabelPlus2.TabIndex = 0
        Me.LabelPlus2.Text = "+"
        '
        'LabelEqual
        '
        Me.LabelEqual.AutoSize = True
        Me.LabelEqual.BackColor = System.Drawing.Color.Transparent
        Me.LabelEqual.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEqual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEqual.Location = New System.Drawing.Point(1075, 472)
        Me.LabelEqual.Name = "LabelEqual"
        Me.LabelEqual.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLMRP)
        Me.LabelEqual.TabIndex = 0
        Me.LabelEqual.Text = "="
        '
        'TextBoxTotalAmount
        '
        Me.TextBoxTotalAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTotalAmount.Enabled = False
        Me.TextBoxTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(168, 470)
        Me.TextBoxTotalAmount.MaxLength = 50
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(95, COLAct_Qty)
        Me.TextBoxTotalAmount.TabIndex = 0
        Me.TextBoxTotalAmount.TabStop = False
        Me.TextBoxTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelTotalAmount
        '
        Me.LabelTotalAmount.AutoSize = True
        Me.LabelTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTotalAmount.Location = New System.Drawing.Point(166, 450)
        Me.LabelTotalAmount.Name = "LabelTotalAmount"
        Me.LabelTotalAmount.Size = New System.Drawing.Size(100, COLAct_PurchaseRate)
        Me.LabelTotalAmount.TabIndex = 0
        Me.LabelTotalAmount.Text = "Gross  Amount"
        '
        'TextBoxDiscount
        '
        Me.TextBoxDiscount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDiscount.Enabled = False
        Me.TextBoxDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDiscount.Location = New System.Drawing.Point(388, 470)
        Me.TextBoxDiscount.MaxLength = 50
        Me.TextBoxDiscount.Name = "TextBoxDiscount"
        Me.TextBoxDiscount.Size = New System.Drawing.Size(86, COLAct_Qty)
        Me.TextBoxDiscount.TabIndex = 0
        Me.TextBoxDiscount.TabStop = False
        Me.TextBoxDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelDiscount
        '
        Me.LabelDiscount.AutoSize = True
        Me.LabelDiscount.BackColor = System.Drawing.Color.Transparent
        Me.LabelDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDiscount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDiscount.Location = New System.Drawing.Point(398, 450)
        Me.LabelDiscount.Name = "LabelDiscount"
        Me.LabelDiscount.Size = New System.Drawing.Size(63, COLAct_PurchaseRate)
        Me.LabelDiscount.TabIndex = 0
        Me.LabelDiscount.Text = "Discount"
        '
        'txtIGSTAmt
        '
        Me.txtIGSTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtIGSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIGSTAmt.Enabled = False
        Me.txtIGSTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIGSTAmt.Location = New System.Drawing.Point(889, 470)
        Me.txtIGSTAmt.MaxLength = 50
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(79, COLAct_Qty)
        Me.txtIGSTAmt.TabIndex = 0
        Me.txtIGSTAmt.TabStop = False
        Me.txtIGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(906, 450)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(COLCGSTPer, COLAct_PurchaseRate)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "IGST"
        '
        'txtSGSTAmt
        '
        Me.txtSGSTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtSGSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSGSTAmt.Enabled = False
        Me.txtSGSTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSGSTAmt.Location = New System.Drawing.Point(792, 470)
        Me.txtSGSTAmt.MaxLength = 50
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(76, COLAct_Qty)
        Me.txtSGSTAmt.TabIndex = 0
        Me.txtSGSTAmt.TabStop = False
        Me.txtSGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(806, 450)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(COLAmount, COLAct_PurchaseRate)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "SGST"
        '
        'txtCGSTAmt
        '
        Me.txtCGSTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtCGSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGSTAmt.Enabled = False
        Me.txtCGSTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCGSTAmt.Location = New System.Drawing.Point(698, 470)
        Me.txtCGSTAmt.MaxLength = 50
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(76, COLAct_Qty)
        Me.txtCGSTAmt.TabIndex = 0
        Me.txtCGSTAmt.TabStop = False
        Me.txtCGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelVATAmount
        '
        Me.LabelVATAmount.AutoSize = True
        Me.LabelVATAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelVATAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVATAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVATAmount.Location = New System.Drawing.Point(712, 450)
        Me.LabelVATAmount.Name = "LabelVATAmount"
        Me.LabelVATAmount.Size = New System.Drawing.Size(COLAmount, COLAct_PurchaseRate)
        Me.LabelVATAmount.TabIndex = 0
        Me.LabelVATAmount.Text = "CGST"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(591, 498)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(54, COLAct_PurchaseRate)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Order By"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(740, 498)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, COLAct_PurchaseRate)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Dispatched By"
        '
        'TextBoxNetAmount
        '
        Me.TextBoxNetAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxNetAmount.Enabled = False
        Me.TextBoxNetAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(1094, 468)
        Me.TextBoxNetAmount.MaxLength = 50
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(140, COLAct_Qty)
        Me.TextBoxNetAmount.TabIndex = 0
        Me.TextBoxNetAmount.TabStop = False
        Me.TextBoxNetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelNetAmount
        '
        Me.LabelNetAmount.AutoSize = True
        Me.LabelNetAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelNetAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNetAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelNetAmount.Location = New System.Drawing.Point(1112, 450)
        Me.LabelNetAmount.Name = "LabelNetAmount"
        Me.LabelNetAmount.Size = New System.Drawing.Size(81, COLAct_PurchaseRate)
        Me.LabelNetAmount.TabIndex = 0
        Me.LabelNetAmount.Text = "Net Amount"
        '
        'GroupBoxWalkIn
        '
        Me.GroupBoxWalkIn.BackColor = System.Drawing.Color.Beige
        Me.GroupBoxWalkIn.Controls.Add(Me.ChkBxWalkin)
        Me.GroupBoxWalkIn.Controls.Add(Me.txtEmail)
        Me.GroupBoxWalkIn.Controls.Add(Me.LabelEmailid)
        Me.GroupBoxWalkIn.Controls.Add(Me.txtPhone)
        Me.GroupBoxWalkIn.Controls.Add(Me.LabelPhone)
        Me.GroupBoxWalkIn.Controls.Add(Me.txtCountry)
        Me.GroupBoxWalkIn.Controls.Add(Me.LabelCountry)
        Me.GroupBoxWalkIn.Controls.Add(Me.txtCity)
        Me.GroupBoxWalkIn.Controls.Add(Me.LabelCity)
        Me.GroupBoxWalkIn.Controls.Add(Me.txtPobox)
        Me.GroupBoxWalkIn.Controls.Add(Me.LabelAreaCode)
        Me.GroupBoxWalkIn.Controls.Add(Me.txtAddresstwo)
        Me.GroupBoxWalkIn.Controls.Add(Me.LabelAddress2)
        Me.GroupBoxWalkIn.Controls.Add(Me.txtAddress)
        Me.GroupBoxWalkIn.Controls.Add(Me.Label14)
        Me.GroupBoxWalkIn.Location = New System.Drawing.Point(1078, 4)
        Me.GroupBoxWalkIn.Name = "GroupBoxWalkIn"
        Me.GroupBoxWalkIn.Size = New System.Drawing.Size(132, 176)
        Me.GroupBoxWalkIn.TabIndex = COLRateinAED
        Me.GroupBoxWalkIn.TabStop = False
        '
        'ChkBxWalkin
        '
        Me.ChkBxWalkin.AutoSize = True
        Me.ChkBxWalkin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBxWalkin.Location = New System.Drawing.Point(2, COLOtherDesc)
        Me.ChkBxWalkin.Name = "ChkBxWalkin"
        Me.ChkBxWalkin.Size = New System.Drawing.Size(66, COLAlreadyBilledQty)
        Me.ChkBxWalkin.TabIndex = COLSGSTPer
        Me.ChkBxWalkin.Text = "Walk In"
        Me.ChkBxWalkin.UseVisualStyleBackColor = True
        Me.ChkBxWalkin.Visible = False
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(55, 184)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(140, COLAct_Qty)
        Me.txtEmail.TabIndex = COLPri_Qty
        '
        'LabelEmailid
        '
        Me.LabelEmailid.AutoSize = True
        Me.LabelEmailid.BackColor = System.Drawing.Color.Transparent
        Me.LabelEmailid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEmailid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEmailid.Location = New System.Drawing.Point(1, 187)
        Me.LabelEmailid.Name = "LabelEmailid"
        Me.LabelEmailid.Size = New System.Drawing.Size(54, COLAct_PurchaseRate)
        Me.LabelEmailid.TabIndex = COLOrderedQty
        Me.LabelEmailid.Text = "Email ID"
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(55, 160)
        Me.txtPhone.MaxLength = COLBalQty
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(140, COLAct_Qty)
        Me.txtPhone.TabIndex = COLAct_Qty
        '
        'LabelPhone
        '
        Me.LabelPhone.AutoSize = True
        Me.LabelPhone.BackColor = System.Drawing.Color.Transparent
        Me.LabelPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPhone.Location = New System.Drawing.Point(1, 162)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(COLAmount, COLAct_PurchaseRate)
        Me.LabelPhone.TabIndex = 16
        Me.LabelPhone.Text = "Phone"
        '
        'txtCountry
        '
        Me.txtCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(54, 134)
        Me.txtCountry.MaxLength = 50
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(142, COLAct_Qty)
        Me.txtCountry.TabIndex = COLBalQty
        '
        'LabelCountry
        '
        Me.LabelCountry.AutoSize = True
        Me.LabelCountry.BackColor = System.Drawing.Color.Transparent
        Me.LabelCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCountry.Location = New System.Drawing.Point(1, 136)
        Me.LabelCountry.Name = "LabelCountry"
        Me.LabelCountry.Size = New System.Drawing.Size(48, COLAct_PurchaseRate)
        Me.LabelCountry.TabIndex = COLMRP
        Me.LabelCountry.Text = "Country"
        '
        'txtCity
        '
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(54, 109)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(142, COLAct_Qty)
        Me.txtCity.TabIndex = COLAlreadyBilledQty
        '
        'LabelCity
        '
        Me.LabelCity.AutoSize = True
        Me.LabelCity.BackColor = System.Drawing.Color.Transparent
        Me.LabelCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCity.Location = New System.Drawing.Point(1, 112)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(COLPri_Rate, COLAct_PurchaseRate)
        Me.LabelCity.TabIndex = COLPri_Unit
        Me.LabelCity.Text = "City"
        '
        'txtPobox
        '
        Me.txtPobox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPobox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPobox.Location = New System.Drawing.Point(54, 83)
        Me.txtPobox.MaxLength = 50
        Me.txtPobox.Name = "txtPobox"
        Me.txtPobox.Size = New System.Drawing.Size(142, COLAct_Qty)
        Me.txtPobox.TabIndex = COLOrderedQty
        '
        'LabelAreaCode
        '
        Me.LabelAreaCode.AutoSize = True
        Me.LabelAreaCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelAreaCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAreaCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAreaCode.Location = New System.Drawing.Point(1, 86)
        Me.LabelAreaCode.Name = "LabelAreaCode"
        Me.LabelAreaCode.Size = New System.Drawing.Size(52, COLAct_PurchaseRate)
        Me.LabelAreaCode.TabIndex = 9
        Me.LabelAreaCode.Text = "Pincode"
        '
        'txtAddresstwo
        '
        Me.txtAddresstwo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddresstwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddresstwo.Location = New System.Drawing.Point(53, 58)
        Me.txtAddresstwo.MaxLength = 100
        Me.txtAddresstwo.Name = "txtAddresstwo"
        Me.txtAddresstwo.Size = New System.Drawing.Size(142, COLAct_Qty)
        Me.txtAddresstwo.TabIndex = COLSec_PurchaseRate
        '
        'LabelAddress2
        '
        Me.LabelAddress2.AutoSize = True
        Me.LabelAddress2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress2.Location = New System.Drawing.Point(1, 61)
        Me.LabelAddress2.Name = "LabelAddress2"
        Me.LabelAddress2.Size = New System.Drawing.Size(51, COLAct_PurchaseRate)
        Me.LabelAddress2.TabIndex = 7
        Me.LabelAddress2.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Enabled = False
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(53, COLDiscountPer)
        Me.txtAddress.MaxLength = 250
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(142, COLAct_Qty)
        Me.txtAddress.TabIndex = 16
        Me.txtAddress.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(1, COLGSTPer)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(COLIGSTDesc, COLAct_PurchaseRate)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Name"
        '
        'TabBill
        '
        Me.TabBill.Controls.Add(Me.TbDetails)
        Me.TabBill.Controls.Add(Me.tbOtherCharges)
        Me.TabBill.Controls.Add(Me.tbTaxes)
        Me.TabBill.Controls.Add(Me.TbShipping_Details)
        Me.TabBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabBill.Location = New System.Drawing.Point(3, 218)
        Me.TabBill.Name = "TabBill"
        Me.TabBill.SelectedIndex = 0
        Me.TabBill.Size = New System.Drawing.Size(1316, 233)
        Me.TabBill.TabIndex = COLAct_Qty
        '
        'TbDetails
        '
        Me.TbDetails.Controls.Add(Me.PanelSpread)
        Me.TbDetails.Controls.Add(Me.PnlPurchaseRate)
        Me.TbDetails.Controls.Add(Me.PnlStockDtls)
        Me.TbDetails.Controls.Add(Me.GridDetails)
        Me.TbDetails.Location = New System.Drawing.Point(4, COLNetrate)
        Me.TbDetails.Name = "TbDetails"
        Me.TbDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TbDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TbDetails.Size = New System.Drawing.Size(1308, 205)
        Me.TbDetails.TabIndex = 0
        Me.TbDetails.Text = "Product Details"
        Me.TbDetails.UseVisualStyleBackColor = True
        '
        'PanelSpread
        '
        Me.PanelSpread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSpread.Controls.Add(Me.Gridserial)
        Me.PanelSpread.Controls.Add(Me.Button1)
        Me.PanelSpread.Controls.Add(Me.Buttonexit)
        Me.PanelSpread.Controls.Add(Me.Buttonupdate)
        Me.PanelSpread.Controls.Add(Me.Btnclear)
        Me.PanelSpread.Controls.Add(Me.Label7)
        Me.PanelSpread.Controls.Add(Me.TxtQty)
        Me.PanelSpread.Controls.Add(Me.Label5)
        Me.PanelSpread.Controls.Add(Me.TxtProduct)
        Me.PanelSpread.Location = New System.Drawing.Point(418, 1)
        Me.PanelSpread.Name = "PanelSpread"
        Me.PanelSpread.Size = New System.Drawing.Size(442, 194)
        Me.PanelSpread.TabIndex = COLNetrate
        '
        'Gridserial
        '
        Me.Gridserial.DataSource = Nothing
        Me.Gridserial.Location = New System.Drawing.Point(8, COLCSTPer)
        Me.Gridserial.Name = "Gridserial"
        Me.Gridserial.OcxState = CType(resources.GetObject("Gridserial.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Gridserial.Size = New System.Drawing.Size(424, 128)
        Me.Gridserial.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.ImageIndex = 8
        Me.Button1.ImageList = imgIcon
    End Sub

End Class
End Namespace
