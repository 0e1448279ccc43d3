Namespace ELMEVEX
Partial Class FormSalesBill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form
    'Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSalesBill))
        Me.Button1.Location = New System.Drawing.Point(COLProcessRateinAED, 161)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(COLRateinAED, COLRateinAED)
        Me.Button1.TabIndex = COLExcisePer
        Me.Button1.TabStop = False
        '
        'Buttonexit
        '
        Me.Buttonexit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Buttonexit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonexit.Location = New System.Drawing.Point(298, 161)
        Me.Buttonexit.Name = "Buttonexit"
        Me.Buttonexit.Size = New System.Drawing.Size(75, COLRateinAED)
        Me.Buttonexit.TabIndex = COLGSTPer
        Me.Buttonexit.Text = "Exit"
        Me.Buttonexit.UseVisualStyleBackColor = True
        '
        'Buttonupdate
        '
        Me.Buttonupdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonupdate.Location = New System.Drawing.Point(89, 161)
        Me.Buttonupdate.Name = "Buttonupdate"
        Me.Buttonupdate.Size = New System.Drawing.Size(75, COLRateinAED)
        Me.Buttonupdate.TabIndex = COLExciseLedger
        Me.Buttonupdate.Text = "Update"
        Me.Buttonupdate.UseVisualStyleBackColor = True
        '
        'Btnclear
        '
        Me.Btnclear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnclear.Location = New System.Drawing.Point(194, 161)
        Me.Btnclear.Name = "Btnclear"
        Me.Btnclear.Size = New System.Drawing.Size(75, COLRateinAED)
        Me.Btnclear.TabIndex = COLDiscAmt
        Me.Btnclear.Text = "Clear"
        Me.Btnclear.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(328, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, COLAct_PurchaseRate)
        Me.Label7.TabIndex = COLDiscountPer
        Me.Label7.Text = "Quantity"
        '
        'TxtQty
        '
        Me.TxtQty.BackColor = System.Drawing.SystemColors.Info
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtQty.Location = New System.Drawing.Point(380, 6)
        Me.TxtQty.MaxLength = 150
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.ReadOnly = True
        Me.TxtQty.Size = New System.Drawing.Size(49, COLAct_Qty)
        Me.TxtQty.TabIndex = COLCSTPer
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, COLAct_PurchaseRate)
        Me.Label5.TabIndex = COLProcessRateinAED
        Me.Label5.Text = "Product"
        '
        'TxtProduct
        '
        Me.TxtProduct.BackColor = System.Drawing.SystemColors.Info
        Me.TxtProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProduct.Location = New System.Drawing.Point(55, 4)
        Me.TxtProduct.MaxLength = 150
        Me.TxtProduct.Name = "TxtProduct"
        Me.TxtProduct.ReadOnly = True
        Me.TxtProduct.Size = New System.Drawing.Size(271, COLAct_Qty)
        Me.TxtProduct.TabIndex = COLProcessRate
        '
        'PnlPurchaseRate
        '
        Me.PnlPurchaseRate.BackColor = System.Drawing.Color.SkyBlue
        Me.PnlPurchaseRate.Controls.Add(Me.GrdPurDtls)
        Me.PnlPurchaseRate.Controls.Add(Me.PictureBox2)
        Me.PnlPurchaseRate.Controls.Add(Me.Label15)
        Me.PnlPurchaseRate.Location = New System.Drawing.Point(291, 54)
        Me.PnlPurchaseRate.Name = "PnlPurchaseRate"
        Me.PnlPurchaseRate.Size = New System.Drawing.Size(771, 144)
        Me.PnlPurchaseRate.TabIndex = COLPri_Rate
        Me.PnlPurchaseRate.Visible = False
        '
        'GrdPurDtls
        '
        Me.GrdPurDtls.DataSource = Nothing
        Me.GrdPurDtls.Location = New System.Drawing.Point(4, COLAlreadyBilledQty)
        Me.GrdPurDtls.Name = "GrdPurDtls"
        Me.GrdPurDtls.OcxState = CType(resources.GetObject("GrdPurDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdPurDtls.Size = New System.Drawing.Size(762, 122)
        Me.GrdPurDtls.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(744, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLAlreadyBilledQty)
        Me.PictureBox2.TabIndex = 97
        Me.PictureBox2.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Enabled = False
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(207, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, COLAct_PurchaseRate)
        Me.Label15.TabIndex = COLOrderedQty
        Me.Label15.Text = "Previous Purchase Price Details"
        '
        'PnlStockDtls
        '
        Me.PnlStockDtls.BackColor = System.Drawing.Color.SkyBlue
        Me.PnlStockDtls.Controls.Add(Me.PictureBox1)
        Me.PnlStockDtls.Controls.Add(Me.label17)
        Me.PnlStockDtls.Location = New System.Drawing.Point(336, COLSec_Unit)
        Me.PnlStockDtls.Name = "PnlStockDtls"
        Me.PnlStockDtls.Size = New System.Drawing.Size(410, 174)
        Me.PnlStockDtls.TabIndex = COLAct_Rate
        Me.PnlStockDtls.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(387, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLAlreadyBilledQty)
        Me.PictureBox1.TabIndex = 96
        Me.PictureBox1.TabStop = False
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.BackColor = System.Drawing.Color.Transparent
        Me.label17.Enabled = False
        Me.label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label17.ForeColor = System.Drawing.Color.Black
        Me.label17.Location = New System.Drawing.Point(149, 3)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(135, COLAct_PurchaseRate)
        Me.label17.TabIndex = COLSec_PurchaseRate
        Me.label17.Text = "Warehouse Wise Stock"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(2, 0)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1313, 202)
        Me.GridDetails.TabIndex = 0
        '
        'tbOtherCharges
        '
        Me.tbOtherCharges.BackColor = System.Drawing.Color.White
        Me.tbOtherCharges.Controls.Add(Me.GrdOtherCharges)
        Me.tbOtherCharges.Location = New System.Drawing.Point(4, COLNetrate)
        Me.tbOtherCharges.Name = "tbOtherCharges"
        Me.tbOtherCharges.Padding = New System.Windows.Forms.Padding(3)
        Me.tbOtherCharges.Size = New System.Drawing.Size(1308, 205)
        Me.tbOtherCharges.TabIndex = 1
        Me.tbOtherCharges.Text = "Other Charges"
        '
        'GrdOtherCharges
        '
        Me.GrdOtherCharges.DataSource = Nothing
        Me.GrdOtherCharges.Location = New System.Drawing.Point(6, 8)
        Me.GrdOtherCharges.Name = "GrdOtherCharges"
        Me.GrdOtherCharges.OcxState = CType(resources.GetObject("GrdOtherCharges.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdOtherCharges.Size = New System.Drawing.Size(416, 133)
        Me.GrdOtherCharges.TabIndex = 0
        '
        'tbTaxes
        '
        Me.tbTaxes.Controls.Add(Me.GroupBox2)
        Me.tbTaxes.Controls.Add(Me.grdTaxes)
        Me.tbTaxes.Location = New System.Drawing.Point(4, COLNetrate)
        Me.tbTaxes.Name = "tbTaxes"
        Me.tbTaxes.Padding = New System.Windows.Forms.Padding(3)
        Me.tbTaxes.Size = New System.Drawing.Size(1308, 205)
        Me.tbTaxes.TabIndex = 3
        Me.tbTaxes.Text = "Eway Bill Details/Duties and Taxes"
        Me.tbTaxes.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CmbState2)
        Me.GroupBox2.Controls.Add(Me.txtStateCode2)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.CmbCity)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.txtEbPincode)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.LabSubType)
        Me.GroupBox2.Controls.Add(Me.ComboBoxSubType)
        Me.GroupBox2.Controls.Add(Me.lblv)
        Me.GroupBox2.Controls.Add(Me.lbltdate)
        Me.GroupBox2.Controls.Add(Me.lbltn)
        Me.GroupBox2.Controls.Add(Me.lblvehi)
        Me.GroupBox2.Controls.Add(Me.lbltdno)
        Me.GroupBox2.Controls.Add(Me.lbltm)
        Me.GroupBox2.Controls.Add(Me.Lbltid)
        Me.GroupBox2.Controls.Add(Me.Lbltype)
        Me.GroupBox2.Controls.Add(Me.lbldis)
        Me.GroupBox2.Controls.Add(Me.chkactivetrans)
        Me.GroupBox2.Controls.Add(Me.LblST)
        Me.GroupBox2.Controls.Add(Me.lblvehicletype)
        Me.GroupBox2.Controls.Add(Me.lblvehicleno)
        Me.GroupBox2.Controls.Add(Me.txtboxvehicleno)
        Me.GroupBox2.Controls.Add(Me.Dtptrans)
        Me.GroupBox2.Controls.Add(Me.lblTDD)
        Me.GroupBox2.Controls.Add(Me.lbltransname)
        Me.GroupBox2.Controls.Add(Me.lbldocumentno)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.lbldistsnce)
        Me.GroupBox2.Controls.Add(Me.lbltransmode)
        Me.GroupBox2.Controls.Add(Me.lbliransid)
        Me.GroupBox2.Controls.Add(Me.txtboxtransname)
        Me.GroupBox2.Controls.Add(Me.txtboxdocno)
        Me.GroupBox2.Controls.Add(Me.txtboxdistance)
        Me.GroupBox2.Controls.Add(Me.txtboxtransmode)
        Me.GroupBox2.Controls.Add(Me.CmbsupplyType)
        Me.GroupBox2.Controls.Add(Me.txtboxvehicletype)
        Me.GroupBox2.Controls.Add(Me.txtboxtransid)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(389, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(838, 185)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Eway Bill Details"
        '
        'CmbState2
        '
        Me.CmbState2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbState2.FormattingEnabled = True
        Me.CmbState2.Location = New System.Drawing.Point(691, 80)
        Me.CmbState2.Name = "CmbState2"
        Me.CmbState2.Size = New System.Drawing.Size(134, COLSec_Qty)
        Me.CmbState2.TabIndex = 120
        '
        'txtStateCode2
        '
        Me.txtStateCode2.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateCode2.Enabled = False
        Me.txtStateCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtStateCode2.Location = New System.Drawing.Point(651, 82)
        Me.txtStateCode2.MaxLength = 50
        Me.txtStateCode2.Name = "txtStateCode2"
        Me.txtStateCode2.Size = New System.Drawing.Size(COLGSTPer, COLAct_Qty)
        Me.txtStateCode2.TabIndex = 121
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(595, 89)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(COLGSTPer, COLAct_PurchaseRate)
        Me.Label46.TabIndex = 119
        Me.Label46.Text = "State"
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCity.FormattingEnabled = True
        Me.CmbCity.Location = New System.Drawing.Point(650, 112)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(176, COLSec_Qty)
        Me.CmbCity.TabIndex = 118
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(599, 117)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(COLPri_Rate, COLAct_PurchaseRate)
        Me.Label45.TabIndex = 117
        Me.Label45.Text = "City"
        '
        'txtEbPincode
        '
        Me.txtEbPincode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEbPincode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEbPincode.Location = New System.Drawing.Point(652, 143)
        Me.txtEbPincode.MaxLength = 100
        Me.txtEbPincode.Name = "txtEbPincode"
        Me.txtEbPincode.Size = New System.Drawing.Size(174, COLAct_Qty)
        Me.txtEbPincode.TabIndex = 51
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(595, 147)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(52, COLAct_PurchaseRate)
        Me.Label44.TabIndex = 50
        Me.Label44.Text = "Pincode"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(390, 89)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(COLSec_Unit, COLSec_Unit)
        Me.Label41.TabIndex = 47
        Me.Label41.Text = "*"
        '
        'LabSubType
        '
        Me.LabSubType.AutoSize = True
        Me.LabSubType.BackColor = System.Drawing.Color.Transparent
        Me.LabSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabSubType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabSubType.Location = New System.Drawing.Point(307, 89)
        Me.LabSubType.Name = "LabSubType"
        Me.LabSubType.Size = New System.Drawing.Size(58, COLAct_PurchaseRate)
        Me.LabSubType.TabIndex = ColProductSalesRate
        Me.LabSubType.Text = "Sub Type"
        '
        'ComboBoxSubType
        '
        Me.ComboBoxSubType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSubType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxSubType.FormattingEnabled = True
        Me.ComboBoxSubType.Items.AddRange(New Object() {"Supply"})
        Me.ComboBoxSubType.Location = New System.Drawing.Point(409, 89)
        Me.ComboBoxSubType.Name = "ComboBoxSubType"
        Me.ComboBoxSubType.Size = New System.Drawing.Size(170, COLSec_Qty)
        Me.ComboBoxSubType.TabIndex = COLSerial
        '
        'lblv
        '
        Me.lblv.BackColor = System.Drawing.Color.Transparent
        Me.lblv.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblv.ForeColor = System.Drawing.Color.Red
        Me.lblv.Location = New System.Drawing.Point(389, 147)
        Me.lblv.Name = "lblv"
        Me.lblv.Size = New System.Drawing.Size(COLSec_Unit, COLSec_PurchaseRate)
        Me.lblv.TabIndex = COLIGSTPer
        Me.lblv.Text = "*"
        '
        'lbltdate
        '
        Me.lbltdate.BackColor = System.Drawing.Color.Transparent
        Me.lbltdate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltdate.ForeColor = System.Drawing.Color.Red
        Me.lbltdate.Location = New System.Drawing.Point(391, 118)
        Me.lbltdate.Name = "lbltdate"
        Me.lbltdate.Size = New System.Drawing.Size(COLSec_Unit, COLBalQty)
        Me.lbltdate.TabIndex = COLIGSTDesc
        Me.lbltdate.Text = "*"
        '
        'lbltn
        '
        Me.lbltn.BackColor = System.Drawing.Color.Transparent
        Me.lbltn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltn.ForeColor = System.Drawing.Color.Red
        Me.lbltn.Location = New System.Drawing.Point(389, COLCSTPer)
        Me.lbltn.Name = "lbltn"
        Me.lbltn.Size = New System.Drawing.Size(COLSec_Unit, COLBalQty)
        Me.lbltn.TabIndex = COLSGSTPer
        Me.lbltn.Text = "*"
        '
        'lblvehi
        '
        Me.lblvehi.BackColor = System.Drawing.Color.Transparent
        Me.lblvehi.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvehi.ForeColor = System.Drawing.Color.Red
        Me.lblvehi.Location = New System.Drawing.Point(93, 142)
        Me.lblvehi.Name = "lblvehi"
        Me.lblvehi.Size = New System.Drawing.Size(COLSec_Unit, COLBalQty)
        Me.lblvehi.TabIndex = COLSGSTDesc
        Me.lblvehi.Text = "*"
        '
        'lbltdno
        '
        Me.lbltdno.BackColor = System.Drawing.Color.Transparent
        Me.lbltdno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltdno.ForeColor = System.Drawing.Color.Red
        Me.lbltdno.Location = New System.Drawing.Point(95, 117)
        Me.lbltdno.Name = "lbltdno"
        Me.lbltdno.Size = New System.Drawing.Size(COLSec_Unit, COLBalQty)
        Me.lbltdno.TabIndex = COLCGSTPer
        Me.lbltdno.Text = "*"
        '
        'lbltm
        '
        Me.lbltm.BackColor = System.Drawing.Color.Transparent
        Me.lbltm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltm.ForeColor = System.Drawing.Color.Red
        Me.lbltm.Location = New System.Drawing.Point(95, COLCSTPer)
        Me.lbltm.Name = "lbltm"
        Me.lbltm.Size = New System.Drawing.Size(COLSec_Unit, COLBalQty)
        Me.lbltm.TabIndex = COLCGSTDesc
        Me.lbltm.Text = "*"
        '
        'Lbltid
        '
        Me.Lbltid.BackColor = System.Drawing.Color.Transparent
        Me.Lbltid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbltid.ForeColor = System.Drawing.Color.Red
        Me.Lbltid.Location = New System.Drawing.Point(95, 86)
        Me.Lbltid.Name = "Lbltid"
        Me.Lbltid.Size = New System.Drawing.Size(COLSec_Unit, COLMRP)
        Me.Lbltid.TabIndex = COLCGSTDesc
        Me.Lbltid.Text = "*"
        '
        'Lbltype
        '
        Me.Lbltype.BackColor = System.Drawing.Color.Transparent
        Me.Lbltype.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbltype.ForeColor = System.Drawing.Color.Red
        Me.Lbltype.Location = New System.Drawing.Point(389, 60)
        Me.Lbltype.Name = "Lbltype"
        Me.Lbltype.Size = New System.Drawing.Size(COLSec_Unit, COLSec_Unit)
        Me.Lbltype.TabIndex = COLExcisePer
        Me.Lbltype.Text = "*"
        '
        'lbldis
        '
        Me.lbldis.BackColor = System.Drawing.Color.Transparent
        Me.lbldis.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldis.ForeColor = System.Drawing.Color.Red
        Me.lbldis.Location = New System.Drawing.Point(96, 60)
        Me.lbldis.Name = "lbldis"
        Me.lbldis.Size = New System.Drawing.Size(COLSec_Unit, COLBalQty)
        Me.lbldis.TabIndex = COLExcisePer
        Me.lbldis.Text = "*"
        '
        'chkactivetrans
        '
        Me.chkactivetrans.AutoSize = True
        Me.chkactivetrans.Checked = True
        Me.chkactivetrans.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkactivetrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkactivetrans.Location = New System.Drawing.Point(518, 121)
        Me.chkactivetrans.Name = "chkactivetrans"
        Me.chkactivetrans.Size = New System.Drawing.Size(62, COLSec_PurchaseRate)
        Me.chkactivetrans.TabIndex = COLGSTPer
        Me.chkactivetrans.Text = "Active"
        Me.chkactivetrans.UseVisualStyleBackColor = True
        Me.chkactivetrans.Visible = False
        '
        'LblST
        '
        Me.LblST.AutoSize = True
        Me.LblST.BackColor = System.Drawing.Color.Transparent
        Me.LblST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LblST.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblST.Location = New System.Drawing.Point(306, 60)
        Me.LblST.Name = "LblST"
        Me.LblST.Size = New System.Drawing.Size(73, COLAct_PurchaseRate)
        Me.LblST.TabIndex = COLPri_Rate
        Me.LblST.Text = "Supply Type"
        '
        'lblvehicletype
        '
        Me.lblvehicletype.AutoSize = True
        Me.lblvehicletype.BackColor = System.Drawing.Color.Transparent
        Me.lblvehicletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblvehicletype.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblvehicletype.Location = New System.Drawing.Point(308, 149)
        Me.lblvehicletype.Name = "lblvehicletype"
        Me.lblvehicletype.Size = New System.Drawing.Size(76, COLAct_PurchaseRate)
        Me.lblvehicletype.TabIndex = COLPri_Rate
        Me.lblvehicletype.Text = "Vehicle Type"
        '
        'lblvehicleno
        '
        Me.lblvehicleno.AutoSize = True
        Me.lblvehicleno.BackColor = System.Drawing.Color.Transparent
        Me.lblvehicleno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblvehicleno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblvehicleno.Location = New System.Drawing.Point(COLAct_Unit, 144)
        Me.lblvehicleno.Name = "lblvehicleno"
        Me.lblvehicleno.Size = New System.Drawing.Size(66, COLAct_PurchaseRate)
        Me.lblvehicleno.TabIndex = COLAct_Rate
        Me.lblvehicleno.Text = "Vehicle No"
        '
        'txtboxvehicleno
        '
        Me.txtboxvehicleno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxvehicleno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxvehicleno.Location = New System.Drawing.Point(110, 143)
        Me.txtboxvehicleno.MaxLength = COLBalQty
        Me.txtboxvehicleno.Name = "txtboxvehicleno"
        Me.txtboxvehicleno.Size = New System.Drawing.Size(186, COLAct_Qty)
        Me.txtboxvehicleno.TabIndex = 8
        '
        'Dtptrans
        '
        Me.Dtptrans.CustomFormat = "dd/MM/yyyy"
        Me.Dtptrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtptrans.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtptrans.Location = New System.Drawing.Point(409, 118)
        Me.Dtptrans.Name = "Dtptrans"
        Me.Dtptrans.Size = New System.Drawing.Size(104, COLAct_Qty)
        Me.Dtptrans.TabIndex = 5
        '
        'lblTDD
        '
        Me.lblTDD.AutoSize = True
        Me.lblTDD.BackColor = System.Drawing.Color.Transparent
        Me.lblTDD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblTDD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTDD.Location = New System.Drawing.Point(302, 118)
        Me.lblTDD.Name = "lblTDD"
        Me.lblTDD.Size = New System.Drawing.Size(92, COLAct_PurchaseRate)
        Me.lblTDD.TabIndex = COLAct_Qty
        Me.lblTDD.Text = "Trans Doc Date"
        '
        'lbltransname
        '
        Me.lbltransname.AutoSize = True
        Me.lbltransname.BackColor = System.Drawing.Color.Transparent
        Me.lbltransname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltransname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbltransname.Location = New System.Drawing.Point(307, COLProcessRateinAED)
        Me.lbltransname.Name = "lbltransname"
        Me.lbltransname.Size = New System.Drawing.Size(78, COLAct_PurchaseRate)
        Me.lbltransname.TabIndex = COLBalQty
        Me.lbltransname.Text = "Trans Name "
        '
        'lbldocumentno
        '
        Me.lbldocumentno.AutoSize = True
        Me.lbldocumentno.BackColor = System.Drawing.Color.Transparent
        Me.lbldocumentno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbldocumentno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbldocumentno.Location = New System.Drawing.Point(COLAct_Unit, 117)
        Me.lbldocumentno.Name = "lbldocumentno"
        Me.lbldocumentno.Size = New System.Drawing.Size(82, COLAct_PurchaseRate)
        Me.lbldocumentno.TabIndex = COLAlreadyBilledQty
        Me.lbldocumentno.Text = "Trans Doc No"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(277, 60)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(COLSec_Rate, COLAct_PurchaseRate)
        Me.Label48.TabIndex = COLOrderedQty
        Me.Label48.Text = "km."
        '
        'lbldistsnce
        '
        Me.lbldistsnce.AutoSize = True
        Me.lbldistsnce.BackColor = System.Drawing.Color.Transparent
        Me.lbldistsnce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbldistsnce.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbldistsnce.Location = New System.Drawing.Point(COLAct_Unit, 57)
        Me.lbldistsnce.Name = "lbldistsnce"
        Me.lbldistsnce.Size = New System.Drawing.Size(55, COLAct_PurchaseRate)
        Me.lbldistsnce.TabIndex = COLOrderedQty
        Me.lbldistsnce.Text = "Distance"
        '
        'lbltransmode
        '
        Me.lbltransmode.AutoSize = True
        Me.lbltransmode.BackColor = System.Drawing.Color.Transparent
        Me.lbltransmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbltransmode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbltransmode.Location = New System.Drawing.Point(COLAct_Unit, COLProcessRateinAED)
        Me.lbltransmode.Name = "lbltransmode"
        Me.lbltransmode.Size = New System.Drawing.Size(73, COLAct_PurchaseRate)
        Me.lbltransmode.TabIndex = COLSec_PurchaseRate
        Me.lbltransmode.Text = "Trans Mode"
        '
        'lbliransid
        '
        Me.lbliransid.AutoSize = True
        Me.lbliransid.BackColor = System.Drawing.Color.Transparent
        Me.lbliransid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbliransid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbliransid.Location = New System.Drawing.Point(COLPri_Unit, 87)
        Me.lbliransid.Name = "lbliransid"
        Me.lbliransid.Size = New System.Drawing.Size(51, COLAct_PurchaseRate)
        Me.lbliransid.TabIndex = 16
        Me.lbliransid.Text = "Trans Id"
        '
        'txtboxtransname
        '
        Me.txtboxtransname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxtransname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxtransname.Location = New System.Drawing.Point(408, COLSec_Rate)
        Me.txtboxtransname.MaxLength = 100
        Me.txtboxtransname.Name = "txtboxtransname"
        Me.txtboxtransname.Size = New System.Drawing.Size(172, COLAct_Qty)
        Me.txtboxtransname.TabIndex = 1
        '
        'txtboxdocno
        '
        Me.txtboxdocno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxdocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxdocno.Location = New System.Drawing.Point(110, 116)
        Me.txtboxdocno.MaxLength = COLAct_PurchaseRate
        Me.txtboxdocno.Name = "txtboxdocno"
        Me.txtboxdocno.Size = New System.Drawing.Size(186, COLAct_Qty)
        Me.txtboxdocno.TabIndex = 6
        '
        'txtboxdistance
        '
        Me.txtboxdistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxdistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxdistance.Location = New System.Drawing.Point(111, 57)
        Me.txtboxdistance.MaxLength = 50
        Me.txtboxdistance.Name = "txtboxdistance"
        Me.txtboxdistance.Size = New System.Drawing.Size(162, COLAct_Qty)
        Me.txtboxdistance.TabIndex = 2
        Me.txtboxdistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtboxtransmode
        '
        Me.txtboxtransmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtboxtransmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxtransmode.FormattingEnabled = True
        Me.txtboxtransmode.Items.AddRange(New Object() {"Select", "Road", "Rail", "Air", "Ship"})
        Me.txtboxtransmode.Location = New System.Drawing.Point(111, COLSec_Rate)
        Me.txtboxtransmode.Name = "txtboxtransmode"
        Me.txtboxtransmode.Size = New System.Drawing.Size(185, COLSec_Qty)
        Me.txtboxtransmode.TabIndex = 0
        '
        'CmbsupplyType
        '
        Me.CmbsupplyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbsupplyType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbsupplyType.FormattingEnabled = True
        Me.CmbsupplyType.Items.AddRange(New Object() {"Outward", "Inward"})
        Me.CmbsupplyType.Location = New System.Drawing.Point(408, 56)
        Me.CmbsupplyType.Name = "CmbsupplyType"
        Me.CmbsupplyType.Size = New System.Drawing.Size(170, COLSec_Qty)
        Me.CmbsupplyType.TabIndex = 3
        '
        'txtboxvehicletype
        '
        Me.txtboxvehicletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtboxvehicletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxvehicletype.FormattingEnabled = True
        Me.txtboxvehicletype.Items.AddRange(New Object() {"Select", "Regular", "ODC (Over Dimension Cargo"})
        Me.txtboxvehicletype.Location = New System.Drawing.Point(409, 147)
        Me.txtboxvehicletype.Name = "txtboxvehicletype"
        Me.txtboxvehicletype.Size = New System.Drawing.Size(169, COLSec_Qty)
        Me.txtboxvehicletype.TabIndex = 7
        '
        'txtboxtransid
        '
        Me.txtboxtransid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxtransid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxtransid.Location = New System.Drawing.Point(110, 87)
        Me.txtboxtransid.MaxLength = COLBalQty
        Me.txtboxtransid.Name = "txtboxtransid"
        Me.txtboxtransid.Size = New System.Drawing.Size(186, COLAct_Qty)
        Me.txtboxtransid.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Location = New System.Drawing.Point(590, COLPri_Qty)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 157)
        Me.Panel1.TabIndex = 122
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(COLSec_Unit, COLPri_Qty)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(112, COLAct_PurchaseRate)
        Me.Label42.TabIndex = 123
        Me.Label42.Text = "Dispatch Details"
        '
        'grdTaxes
        '
        Me.grdTaxes.DataSource = Nothing
        Me.grdTaxes.Location = New System.Drawing.Point(6, 6)
        Me.grdTaxes.Name = "grdTaxes"
        Me.grdTaxes.OcxState = CType(resources.GetObject("grdTaxes.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTaxes.Size = New System.Drawing.Size(372, 193)
        Me.grdTaxes.TabIndex = 0
        '
        'TbShipping_Details
        '
        Me.TbShipping_Details.BackColor = System.Drawing.Color.White
        Me.TbShipping_Details.Controls.Add(Me.ChckboxIgstapplicable)
        Me.TbShipping_Details.Controls.Add(Me.Label27)
        Me.TbShipping_Details.Controls.Add(Me.CmbState)
        Me.TbShipping_Details.Controls.Add(Me.txtRegType)
        Me.TbShipping_Details.Controls.Add(Me.txtStateCode)
        Me.TbShipping_Details.Controls.Add(Me.tbCountryOfOrigin)
        Me.TbShipping_Details.Controls.Add(Me.Label26)
        Me.TbShipping_Details.Controls.Add(Me.tbWeight)
        Me.TbShipping_Details.Controls.Add(Me.Label25)
        Me.TbShipping_Details.Controls.Add(Me.tbSealNo)
        Me.TbShipping_Details.Controls.Add(Me.Label24)
        Me.TbShipping_Details.Controls.Add(Me.Label23)
        Me.TbShipping_Details.Controls.Add(Me.tbContainerNo)
        Me.TbShipping_Details.Location = New System.Drawing.Point(4, COLNetrate)
        Me.TbShipping_Details.Name = "TbShipping_Details"
        Me.TbShipping_Details.Size = New System.Drawing.Size(1308, 205)
        Me.TbShipping_Details.TabIndex = 2
        Me.TbShipping_Details.Text = "Shipping Details"
        '
        'ChckboxIgstapplicable
        '
        Me.ChckboxIgstapplicable.AutoSize = True
        Me.ChckboxIgstapplicable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChckboxIgstapplicable.Location = New System.Drawing.Point(978, COLAct_Qty)
        Me.ChckboxIgstapplicable.Name = "ChckboxIgstapplicable"
        Me.ChckboxIgstapplicable.Size = New System.Drawing.Size(106, COLSec_PurchaseRate)
        Me.ChckboxIgstapplicable.TabIndex = COLExciseLedger
        Me.ChckboxIgstapplicable.Text = "IgstApplicable"
        Me.ChckboxIgstapplicable.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(546, COLAct_Qty)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, COLAct_PurchaseRate)
        Me.Label27.TabIndex = COLDiscAmt
        Me.Label27.Text = "Place/Type of Supply"
        Me.Label27.Visible = False
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(695, COLOrderedQty)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(135, COLSec_Qty)
        Me.CmbState.TabIndex = COLDiscountPer
        Me.CmbState.Visible = False
        '
        'txtRegType
        '
        Me.txtRegType.BackColor = System.Drawing.SystemColors.Info
        Me.txtRegType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegType.Location = New System.Drawing.Point(836, COLOrderedQty)
        Me.txtRegType.MaxLength = 150
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.ReadOnly = True
        Me.txtRegType.Size = New System.Drawing.Size(124, COLBalQty)
        Me.txtRegType.TabIndex = COLProcessRateinAED
        Me.txtRegType.Visible = False
        '
        'txtStateCode
        '
        Me.txtStateCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateCode.Location = New System.Drawing.Point(671, COLOrderedQty)
        Me.txtStateCode.MaxLength = 150
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.ReadOnly = True
        Me.txtStateCode.Size = New System.Drawing.Size(COLNetrate, COLBalQty)
        Me.txtStateCode.TabIndex = COLCSTPer
        Me.txtStateCode.Visible = False
        '
        'tbCountryOfOrigin
        '
        Me.tbCountryOfOrigin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCountryOfOrigin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCountryOfOrigin.Location = New System.Drawing.Point(121, 117)
        Me.tbCountryOfOrigin.MaxLength = 50
        Me.tbCountryOfOrigin.Name = "tbCountryOfOrigin"
        Me.tbCountryOfOrigin.Size = New System.Drawing.Size(374, COLAct_Qty)
        Me.tbCountryOfOrigin.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(COLMRP, 117)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, COLAct_PurchaseRate)
        Me.Label26.TabIndex = COLBalQty
        Me.Label26.Text = "Country Of Origin"
        '
        'tbWeight
        '
        Me.tbWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWeight.Location = New System.Drawing.Point(121, 82)
        Me.tbWeight.MaxLength = 50
        Me.tbWeight.Name = "tbWeight"
        Me.tbWeight.Size = New System.Drawing.Size(374, COLAct_Qty)
        Me.tbWeight.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(COLMRP, 85)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(COLSerial, COLAct_PurchaseRate)
        Me.Label25.TabIndex = COLOrderedQty
        Me.Label25.Text = "Weight"
        '
        'tbSealNo
        '
        Me.tbSealNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSealNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSealNo.Location = New System.Drawing.Point(121, 51)
        Me.tbSealNo.MaxLength = 50
        Me.tbSealNo.Name = "tbSealNo"
        Me.tbSealNo.Size = New System.Drawing.Size(374, COLAct_Qty)
        Me.tbSealNo.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(COLMRP, 51)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, COLAct_PurchaseRate)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Seal No."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(COLMRP, COLOrderedQty)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, COLAct_PurchaseRate)
        Me.Label23.TabIndex = COLAct_PurchaseRate
        Me.Label23.Text = "Container No."
        '
        'tbContainerNo
        '
        Me.tbContainerNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbContainerNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbContainerNo.Location = New System.Drawing.Point(121, 16)
        Me.tbContainerNo.MaxLength = 50
        Me.tbContainerNo.Name = "tbContainerNo"
        Me.tbContainerNo.Size = New System.Drawing.Size(374, COLAct_Qty)
        Me.tbContainerNo.TabIndex = 1
        '
        'GrdStockDtls
        '
        Me.GrdStockDtls.DataSource = Nothing
        Me.GrdStockDtls.Location = New System.Drawing.Point(5, COLSec_Qty)
        Me.GrdStockDtls.Name = "GrdStockDtls"
        Me.GrdStockDtls.OcxState = CType(resources.GetObject("GrdStockDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdStockDtls.Size = New System.Drawing.Size(398, 150)
        Me.GrdStockDtls.TabIndex = 0
        '
        'CheckBoxPrint
        '
        Me.CheckBoxPrint.Checked = True
        Me.CheckBoxPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckBoxPrint.Location = New System.Drawing.Point(770, COLSec_Unit)
        Me.CheckBoxPrint.Name = "CheckBoxPrint"
        Me.CheckBoxPrint.Size = New System.Drawing.Size(116, COLSec_PurchaseRate)
        Me.CheckBoxPrint.TabIndex = COLSec_Unit
        Me.CheckBoxPrint.TabStop = False
        Me.CheckBoxPrint.Text = "New Format"
        Me.CheckBoxPrint.UseVisualStyleBackColor = True
        Me.CheckBoxPrint.Visible = False
        '
        'lblstatus
        '
        Me.lblstatus.AutoSize = True
        Me.lblstatus.BackColor = System.Drawing.Color.Transparent
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.Green
        Me.lblstatus.Location = New System.Drawing.Point(COLAct_Unit, COLSec_PurchaseRate)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(109, COLAct_PurchaseRate)
        Me.lblstatus.TabIndex = 0
        Me.lblstatus.Text = "PO/Order Ref Date"
        Me.lblstatus.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(1042, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, COLSec_Unit)
        Me.Label12.TabIndex = COLAlreadyBilledQty
        Me.Label12.Text = "Other Charges-2"
        Me.Label12.Visible = False
        '
        'txtOther2
        '
        Me.txtOther2.BackColor = System.Drawing.SystemColors.Window
        Me.txtOther2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOther2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtOther2.Location = New System.Drawing.Point(1045, 3)
        Me.txtOther2.MaxLength = 50
        Me.txtOther2.Name = "txtOther2"
        Me.txtOther2.Size = New System.Drawing.Size(51, COLBalQty)
        Me.txtOther2.TabIndex = COLOrderedQty
        Me.txtOther2.TabStop = False
        Me.txtOther2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOther2.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(1090, COLSec_PurchaseRate)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, COLSec_Unit)
        Me.Label13.TabIndex = COLPri_Qty
        Me.Label13.Text = "Other Charges-3"
        Me.Label13.Visible = False
        '
        'txtOther3
        '
        Me.txtOther3.BackColor = System.Drawing.SystemColors.Window
        Me.txtOther3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOther3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtOther3.Location = New System.Drawing.Point(1102, 5)
        Me.txtOther3.MaxLength = 50
        Me.txtOther3.Name = "txtOther3"
        Me.txtOther3.Size = New System.Drawing.Size(60, COLBalQty)
        Me.txtOther3.TabIndex = COLSec_Qty
        Me.txtOther3.TabStop = False
        Me.txtOther3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOther3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(1179, COLAct_Unit)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(COLSec_PurchaseRate, COLMRP)
        Me.Label4.TabIndex = COLAct_Qty
        Me.Label4.Text = "+"
        Me.Label4.Visible = False
        '
        'lblExp
        '
        Me.lblExp.AutoSize = True
        Me.lblExp.ForeColor = System.Drawing.Color.Red
        Me.lblExp.Location = New System.Drawing.Point(985, COLMRP)
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Size = New System.Drawing.Size(54, COLSec_Unit)
        Me.lblExp.TabIndex = 0
        Me.lblExp.Text = "Licen Exp"
        Me.lblExp.Visible = False
        '
        'TextBoxCSTAmount
        '
        Me.TextBoxCSTAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCSTAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCSTAmount.Enabled = False
        Me.TextBoxCSTAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCSTAmount.Location = New System.Drawing.Point(1198, 9)
        Me.TextBoxCSTAmount.MaxLength = 50
        Me.TextBoxCSTAmount.Name = "TextBoxCSTAmount"
        Me.TextBoxCSTAmount.Size = New System.Drawing.Size(COLOtherDesc, COLBalQty)
        Me.TextBoxCSTAmount.TabIndex = 0
        Me.TextBoxCSTAmount.TabStop = False
        Me.TextBoxCSTAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxCSTAmount.Visible = False
        '
        'LabelCSTAmount
        '
        Me.LabelCSTAmount.AutoSize = True
        Me.LabelCSTAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelCSTAmount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCSTAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCSTAmount.Location = New System.Drawing.Point(872, COLPri_Qty)
        Me.LabelCSTAmount.Name = "LabelCSTAmount"
        Me.LabelCSTAmount.Size = New System.Drawing.Size(85, COLSec_Unit)
        Me.LabelCSTAmount.TabIndex = 0
        Me.LabelCSTAmount.Text = "CST Amount"
        Me.LabelCSTAmount.Visible = False
        '
        'TextBoxDeliveryToCode
        '
        Me.TextBoxDeliveryToCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDeliveryToCode.Enabled = False
        Me.TextBoxDeliveryToCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxDeliveryToCode.Location = New System.Drawing.Point(891, -52)
        Me.TextBoxDeliveryToCode.MaxLength = 50
        Me.TextBoxDeliveryToCode.Name = "TextBoxDeliveryToCode"
        Me.TextBoxDeliveryToCode.Size = New System.Drawing.Size(COLOtherDesc, COLAct_Qty)
        Me.TextBoxDeliveryToCode.TabIndex = COLPri_Rate
        Me.TextBoxDeliveryToCode.TabStop = False
        Me.TextBoxDeliveryToCode.Visible = False
        '
        'LabelDeliveryToCode
        '
        Me.LabelDeliveryToCode.AutoSize = True
        Me.LabelDeliveryToCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelDeliveryToCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelDeliveryToCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDeliveryToCode.Location = New System.Drawing.Point(819, COLPri_Unit)
        Me.LabelDeliveryToCode.Name = "LabelDeliveryToCode"
        Me.LabelDeliveryToCode.Size = New System.Drawing.Size(67, COLAct_PurchaseRate)
        Me.LabelDeliveryToCode.TabIndex = COLAct_Rate
        Me.LabelDeliveryToCode.Text = "Delivery To"
        Me.LabelDeliveryToCode.Visible = False
        '
        'TextBoxDeliveryToName
        '
        Me.TextBoxDeliveryToName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDeliveryToName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxDeliveryToName.Location = New System.Drawing.Point(980, COLSec_Qty)
        Me.TextBoxDeliveryToName.MaxLength = 50
        Me.TextBoxDeliveryToName.Name = "TextBoxDeliveryToName"
        Me.TextBoxDeliveryToName.Size = New System.Drawing.Size(56, COLAct_Qty)
        Me.TextBoxDeliveryToName.TabIndex = COLSec_Rate
        Me.TextBoxDeliveryToName.Visible = False
        '
        'LabelDeliveryToName
        '
        Me.LabelDeliveryToName.AutoSize = True
        Me.LabelDeliveryToName.BackColor = System.Drawing.Color.Transparent
        Me.LabelDeliveryToName.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeliveryToName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDeliveryToName.Location = New System.Drawing.Point(891, COLSec_Unit)
        Me.LabelDeliveryToName.Name = "LabelDeliveryToName"
        Me.LabelDeliveryToName.Size = New System.Drawing.Size(COLVouRef, COLSec_Unit)
        Me.LabelDeliveryToName.TabIndex = COLNetrate
        Me.LabelDeliveryToName.Text = "Name"
        Me.LabelDeliveryToName.Visible = False
        '
        'TextBoxReptBillNo
        '
        Me.TextBoxReptBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxReptBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxReptBillNo.Location = New System.Drawing.Point(150, 6)
        Me.TextBoxReptBillNo.MaxLength = COLOtherDesc
        Me.TextBoxReptBillNo.Name = "TextBoxReptBillNo"
        Me.TextBoxReptBillNo.Size = New System.Drawing.Size(65, COLAct_Qty)
        Me.TextBoxReptBillNo.TabIndex = COLSec_PurchaseRate
        Me.TextBoxReptBillNo.Visible = False
        '
        'LabelReptBillNo
        '
        Me.LabelReptBillNo.AutoSize = True
        Me.LabelReptBillNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelReptBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelReptBillNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReptBillNo.Location = New System.Drawing.Point(87, COLBalQty)
        Me.LabelReptBillNo.Name = "LabelReptBillNo"
        Me.LabelReptBillNo.Size = New System.Drawing.Size(75, COLAct_PurchaseRate)
        Me.LabelReptBillNo.TabIndex = 16
        Me.LabelReptBillNo.Text = "Rept Bill  No"
        Me.LabelReptBillNo.Visible = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.LabelReceiptRaised)
        Me.panelFooter.Controls.Add(Me.GroupBox1)
        Me.panelFooter.Controls.Add(Me.ComboBoxTaxType)
        Me.panelFooter.Controls.Add(Me.CheckBoxSignRequired)
        Me.panelFooter.Controls.Add(Me.LabelPaymentCaption)
        Me.panelFooter.Controls.Add(Me.ChkFormat2)
        Me.panelFooter.Controls.Add(Me.TxtOtherChargeAct)
        Me.panelFooter.Controls.Add(Me.TextBoxDeliveryToCode)
        Me.panelFooter.Controls.Add(Me.txtAmountAED)
        Me.panelFooter.Controls.Add(Me.lblAED)
        Me.panelFooter.Controls.Add(Me.LabelCaptionCover)
        Me.panelFooter.Controls.Add(Me.TextBoxDeliveryToName)
        Me.panelFooter.Controls.Add(Me.Label4)
        Me.panelFooter.Controls.Add(Me.Label12)
        Me.panelFooter.Controls.Add(Me.Label13)
        Me.panelFooter.Controls.Add(Me.LabelDeliveryToName)
        Me.panelFooter.Controls.Add(Me.txtOther2)
        Me.panelFooter.Controls.Add(Me.txtOther3)
        Me.panelFooter.Controls.Add(Me.lblstatus)
        Me.panelFooter.Controls.Add(Me.LabelDeliveryToCode)
        Me.panelFooter.Controls.Add(Me.TextBoxReptBillNo)
        Me.panelFooter.Controls.Add(Me.LabelReptBillNo)
        Me.panelFooter.Controls.Add(Me.LabelCSTAmount)
        Me.panelFooter.Controls.Add(Me.TextBoxCSTAmount)
        Me.panelFooter.Controls.Add(Me.CheckBoxPrint)
        Me.panelFooter.Controls.Add(Me.lblExp)
        Me.panelFooter.Location = New System.Drawing.Point(0, 592)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1331, COLGSTPer)
        Me.panelFooter.TabIndex = 0
        '
        'LabelReceiptRaised
        '
        Me.LabelReceiptRaised.AutoSize = True
        Me.LabelReceiptRaised.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptRaised.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReceiptRaised.ForeColor = System.Drawing.Color.Red
        Me.LabelReceiptRaised.Location = New System.Drawing.Point(255, 5)
        Me.LabelReceiptRaised.Name = "LabelReceiptRaised"
        Me.LabelReceiptRaised.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelReceiptRaised.Size = New System.Drawing.Size(189, 16)
        Me.LabelReceiptRaised.TabIndex = COLGSTPer
        Me.LabelReceiptRaised.Text = "Warning : Receipt Raised "
        Me.LabelReceiptRaised.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBFormatTwo)
        Me.GroupBox1.Controls.Add(Me.RBFormatOne)
        Me.GroupBox1.Controls.Add(Me.GrpPrint)
        Me.GroupBox1.Location = New System.Drawing.Point(1182, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(COLSec_Rate, COLAct_Unit)
        Me.GroupBox1.TabIndex = COLDiscAmt
    End Sub

End Class
End Namespace
