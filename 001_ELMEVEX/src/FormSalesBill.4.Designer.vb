Namespace ELMEVEX
Partial Class FormSalesBill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Print Foramt"
        Me.GroupBox1.Visible = False
        '
        'RBFormatTwo
        '
        Me.RBFormatTwo.AutoSize = True
        Me.RBFormatTwo.Location = New System.Drawing.Point(99, 26)
        Me.RBFormatTwo.Name = "RBFormatTwo"
        Me.RBFormatTwo.Size = New System.Drawing.Size(81, 17)
        Me.RBFormatTwo.TabIndex = 21
        Me.RBFormatTwo.Text = "Format Two"
        Me.RBFormatTwo.UseVisualStyleBackColor = True
        Me.RBFormatTwo.Visible = False
        '
        'RBFormatOne
        '
        Me.RBFormatOne.AutoSize = True
        Me.RBFormatOne.Checked = True
        Me.RBFormatOne.Location = New System.Drawing.Point(10, 10)
        Me.RBFormatOne.Name = "RBFormatOne"
        Me.RBFormatOne.Size = New System.Drawing.Size(80, 17)
        Me.RBFormatOne.TabIndex = 11
        Me.RBFormatOne.TabStop = True
        Me.RBFormatOne.Text = "Format One"
        Me.RBFormatOne.UseVisualStyleBackColor = True
        Me.RBFormatOne.Visible = False
        '
        'GrpPrint
        '
        Me.GrpPrint.Controls.Add(Me.RbtWithoutDetail)
        Me.GrpPrint.Controls.Add(Me.RbtWithDetail)
        Me.GrpPrint.Location = New System.Drawing.Point(17, 2)
        Me.GrpPrint.Name = "GrpPrint"
        Me.GrpPrint.Size = New System.Drawing.Size(179, 24)
        Me.GrpPrint.TabIndex = 0
        Me.GrpPrint.TabStop = False
        Me.GrpPrint.Text = "Print"
        '
        'RbtWithoutDetail
        '
        Me.RbtWithoutDetail.AutoSize = True
        Me.RbtWithoutDetail.Checked = True
        Me.RbtWithoutDetail.Location = New System.Drawing.Point(85, 10)
        Me.RbtWithoutDetail.Name = "RbtWithoutDetail"
        Me.RbtWithoutDetail.Size = New System.Drawing.Size(92, 17)
        Me.RbtWithoutDetail.TabIndex = 0
        Me.RbtWithoutDetail.TabStop = True
        Me.RbtWithoutDetail.Text = "Without Detail"
        Me.RbtWithoutDetail.UseVisualStyleBackColor = True
        '
        'RbtWithDetail
        '
        Me.RbtWithDetail.AutoSize = True
        Me.RbtWithDetail.Location = New System.Drawing.Point(5, 10)
        Me.RbtWithDetail.Name = "RbtWithDetail"
        Me.RbtWithDetail.Size = New System.Drawing.Size(77, 17)
        Me.RbtWithDetail.TabIndex = 0
        Me.RbtWithDetail.Text = "With Detail"
        Me.RbtWithDetail.UseVisualStyleBackColor = True
        '
        'ComboBoxTaxType
        '
        Me.ComboBoxTaxType.FormattingEnabled = True
        Me.ComboBoxTaxType.Items.AddRange(New Object() {"VAT", "CST"})
        Me.ComboBoxTaxType.Location = New System.Drawing.Point(644, 20)
        Me.ComboBoxTaxType.Name = "ComboBoxTaxType"
        Me.ComboBoxTaxType.Size = New System.Drawing.Size(99, 21)
        Me.ComboBoxTaxType.TabIndex = 29
        Me.ComboBoxTaxType.Visible = False
        '
        'CheckBoxSignRequired
        '
        Me.CheckBoxSignRequired.AutoSize = True
        Me.CheckBoxSignRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CheckBoxSignRequired.Location = New System.Drawing.Point(958, 19)
        Me.CheckBoxSignRequired.Name = "CheckBoxSignRequired"
        Me.CheckBoxSignRequired.Size = New System.Drawing.Size(105, 20)
        Me.CheckBoxSignRequired.TabIndex = 8
        Me.CheckBoxSignRequired.TabStop = False
        Me.CheckBoxSignRequired.Text = "Sign Required"
        Me.CheckBoxSignRequired.UseVisualStyleBackColor = True
        Me.CheckBoxSignRequired.Visible = False
        '
        'LabelPaymentCaption
        '
        Me.LabelPaymentCaption.AutoSize = True
        Me.LabelPaymentCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelPaymentCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPaymentCaption.ForeColor = System.Drawing.Color.Red
        Me.LabelPaymentCaption.Location = New System.Drawing.Point(783, 3)
        Me.LabelPaymentCaption.Name = "LabelPaymentCaption"
        Me.LabelPaymentCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelPaymentCaption.Size = New System.Drawing.Size(189, 16)
        Me.LabelPaymentCaption.TabIndex = 1
        Me.LabelPaymentCaption.Text = "Warning : Receipt Raised "
        Me.LabelPaymentCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkFormat2
        '
        Me.ChkFormat2.AutoSize = True
        Me.ChkFormat2.Enabled = False
        Me.ChkFormat2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChkFormat2.Location = New System.Drawing.Point(5, 1)
        Me.ChkFormat2.Name = "ChkFormat2"
        Me.ChkFormat2.Size = New System.Drawing.Size(85, 17)
        Me.ChkFormat2.TabIndex = 10
        Me.ChkFormat2.TabStop = False
        Me.ChkFormat2.Text = "Format 2"
        Me.ChkFormat2.UseVisualStyleBackColor = True
        Me.ChkFormat2.Visible = False
        '
        'TxtOtherChargeAct
        '
        Me.TxtOtherChargeAct.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOtherChargeAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOtherChargeAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TxtOtherChargeAct.Location = New System.Drawing.Point(840, 11)
        Me.TxtOtherChargeAct.MaxLength = 50
        Me.TxtOtherChargeAct.Name = "TxtOtherChargeAct"
        Me.TxtOtherChargeAct.ReadOnly = True
        Me.TxtOtherChargeAct.Size = New System.Drawing.Size(109, 11)
        Me.TxtOtherChargeAct.TabIndex = 17
        Me.TxtOtherChargeAct.TabStop = False
        Me.TxtOtherChargeAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtOtherChargeAct.Visible = False
        '
        'txtAmountAED
        '
        Me.txtAmountAED.BackColor = System.Drawing.SystemColors.Info
        Me.txtAmountAED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAmountAED.Enabled = False
        Me.txtAmountAED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtAmountAED.Location = New System.Drawing.Point(716, 21)
        Me.txtAmountAED.MaxLength = 50
        Me.txtAmountAED.Name = "txtAmountAED"
        Me.txtAmountAED.Size = New System.Drawing.Size(112, 21)
        Me.txtAmountAED.TabIndex = 33
        Me.txtAmountAED.TabStop = False
        Me.txtAmountAED.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAmountAED.Visible = False
        '
        'lblAED
        '
        Me.lblAED.AutoSize = True
        Me.lblAED.BackColor = System.Drawing.Color.Transparent
        Me.lblAED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblAED.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblAED.Location = New System.Drawing.Point(621, 9)
        Me.lblAED.Name = "lblAED"
        Me.lblAED.Size = New System.Drawing.Size(89, 13)
        Me.lblAED.TabIndex = 34
        Me.lblAED.Text = "Amount in AED"
        Me.lblAED.Visible = False
        '
        'LabelCaptionCover
        '
        Me.LabelCaptionCover.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaptionCover.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaptionCover.ForeColor = System.Drawing.Color.Red
        Me.LabelCaptionCover.Location = New System.Drawing.Point(21, 3)
        Me.LabelCaptionCover.Name = "LabelCaptionCover"
        Me.LabelCaptionCover.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaptionCover.Size = New System.Drawing.Size(1204, 21)
        Me.LabelCaptionCover.TabIndex = 4
        Me.LabelCaptionCover.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerCaption
        '
        Me.TimerCaption.Enabled = True
        Me.TimerCaption.Interval = 1000
        '
        'GroupApprved
        '
        Me.GroupApprved.BackColor = System.Drawing.Color.White
        Me.GroupApprved.Controls.Add(Me.ChckApproval)
        Me.GroupApprved.Controls.Add(Me.ApprovedDate)
        Me.GroupApprved.Controls.Add(Me.Label32)
        Me.GroupApprved.Controls.Add(Me.LabelApporvebyDate)
        Me.GroupApprved.Controls.Add(Me.txtApprovdUser)
        Me.GroupApprved.Location = New System.Drawing.Point(1085, 130)
        Me.GroupApprved.Name = "GroupApprved"
        Me.GroupApprved.Size = New System.Drawing.Size(128, 106)
        Me.GroupApprved.TabIndex = 45
        Me.GroupApprved.TabStop = False
        '
        'ChckApproval
        '
        Me.ChckApproval.AutoSize = True
        Me.ChckApproval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChckApproval.Location = New System.Drawing.Point(26, 6)
        Me.ChckApproval.Name = "ChckApproval"
        Me.ChckApproval.Size = New System.Drawing.Size(80, 17)
        Me.ChckApproval.TabIndex = 14
        Me.ChckApproval.Text = "Approved"
        Me.ChckApproval.UseVisualStyleBackColor = True
        Me.ChckApproval.Visible = False
        '
        'ApprovedDate
        '
        Me.ApprovedDate.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApprovedDate.CustomFormat = "dd/MM/yyyy"
        Me.ApprovedDate.Enabled = False
        Me.ApprovedDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.ApprovedDate.Location = New System.Drawing.Point(92, 64)
        Me.ApprovedDate.Name = "ApprovedDate"
        Me.ApprovedDate.Size = New System.Drawing.Size(99, 11)
        Me.ApprovedDate.TabIndex = 10
        Me.ApprovedDate.TabStop = False
        Me.ApprovedDate.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Enabled = False
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(8, 69)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(92, 14)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "Approved Date"
        Me.Label32.Visible = False
        '
        'LabelApporvebyDate
        '
        Me.LabelApporvebyDate.AutoSize = True
        Me.LabelApporvebyDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelApporvebyDate.Enabled = False
        Me.LabelApporvebyDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelApporvebyDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelApporvebyDate.Location = New System.Drawing.Point(7, 49)
        Me.LabelApporvebyDate.Name = "LabelApporvebyDate"
        Me.LabelApporvebyDate.Size = New System.Drawing.Size(78, 14)
        Me.LabelApporvebyDate.TabIndex = 26
        Me.LabelApporvebyDate.Text = "Approved by"
        Me.LabelApporvebyDate.Visible = False
        '
        'txtApprovdUser
        '
        Me.txtApprovdUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtApprovdUser.Enabled = False
        Me.txtApprovdUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApprovdUser.Location = New System.Drawing.Point(90, 45)
        Me.txtApprovdUser.MaxLength = 50
        Me.txtApprovdUser.Name = "txtApprovdUser"
        Me.txtApprovdUser.Size = New System.Drawing.Size(101, 21)
        Me.txtApprovdUser.TabIndex = 10
        Me.txtApprovdUser.Visible = False
        '
        'FormSalesBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1284, 630)
        Me.Controls.Add(Me.GroupApprved)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormSalesBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Invoice"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxHeader.ResumeLayout(False)
        Me.GroupBoxHeader.PerformLayout()
        Me.PanelSaveUserPassword.ResumeLayout(False)
        Me.PanelSaveUserPassword.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelForCreditAccess.ResumeLayout(False)
        Me.PanelForCreditAccess.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInvoiceType.ResumeLayout(False)
        Me.GrpInvoiceType.PerformLayout()
        Me.PanelSalRateQcRate.ResumeLayout(False)
        Me.PanelinvoiceRate.ResumeLayout(False)
        CType(Me.DataGridPreviousrate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInvoice4.ResumeLayout(False)
        Me.PanelInvoice3.ResumeLayout(False)
        Me.PanelInvoice2.ResumeLayout(False)
        Me.PanelInvoice1.ResumeLayout(False)
        Me.GroupBoxAddDeleteRow.ResumeLayout(False)
        Me.GroupBoxWalkIn.ResumeLayout(False)
        Me.GroupBoxWalkIn.PerformLayout()
        Me.TabBill.ResumeLayout(False)
        Me.TbDetails.ResumeLayout(False)
        Me.PanelSpread.ResumeLayout(False)
        Me.PanelSpread.PerformLayout()
        CType(Me.Gridserial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPurchaseRate.ResumeLayout(False)
        Me.PnlPurchaseRate.PerformLayout()
        CType(Me.GrdPurDtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlStockDtls.ResumeLayout(False)
        Me.PnlStockDtls.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbOtherCharges.ResumeLayout(False)
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbTaxes.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdTaxes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbShipping_Details.ResumeLayout(False)
        Me.TbShipping_Details.PerformLayout()
        CType(Me.GrdStockDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpPrint.ResumeLayout(False)
        Me.GrpPrint.PerformLayout()
        Me.GroupApprved.ResumeLayout(False)
        Me.GroupApprved.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
