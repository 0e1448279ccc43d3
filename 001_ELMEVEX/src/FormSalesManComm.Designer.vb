Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSalesManComm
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
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.lblSalesMan = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelCommissionType = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtSalesMan = New System.Windows.Forms.TextBox
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.CommPercent = New System.Windows.Forms.TextBox
        Me.CommAmt = New System.Windows.Forms.TextBox
        Me.QuartFirst = New System.Windows.Forms.TextBox
        Me.QuartSecond = New System.Windows.Forms.TextBox
        Me.QuartThird = New System.Windows.Forms.TextBox
        Me.QuartFourth = New System.Windows.Forms.TextBox
        Me.HalfYearlyFirst = New System.Windows.Forms.TextBox
        Me.HalfYearlySecond = New System.Windows.Forms.TextBox
        Me.YearlyTarget = New System.Windows.Forms.TextBox
        Me.Yearly = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadiobuttonQuarterly = New System.Windows.Forms.RadioButton
        Me.RadioButtonHalfYearly = New System.Windows.Forms.RadioButton
        Me.RadioButtonYearly = New System.Windows.Forms.RadioButton
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(640, 45)
        Me.PanelHeader.TabIndex = 2
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(440, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(190, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Sales Man Commission"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(430, 41)
        Me.tbrGeneral.TabIndex = 3
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record(Alt+N)"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record(Alt+E)"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record(Alt+D)"
        '
        'ToolBarButton4
        '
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
        Me.ToolBarButton5.ToolTipText = "Save Record(Alt+S)"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action(Alt+C)"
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
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form(Alt+X)"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton9.ToolTipText = "Search A Record(Alt+H)"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview (Alt+P)"
        Me.ToolBarButton10.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.lblSalesMan)
        Me.PanelBody.Controls.Add(Me.Label4)
        Me.PanelBody.Controls.Add(Me.LabelCommissionType)
        Me.PanelBody.Controls.Add(Me.Label24)
        Me.PanelBody.Controls.Add(Me.Label27)
        Me.PanelBody.Controls.Add(Me.Label21)
        Me.PanelBody.Controls.Add(Me.Label22)
        Me.PanelBody.Controls.Add(Me.Label23)
        Me.PanelBody.Controls.Add(Me.txtSalesMan)
        Me.PanelBody.Controls.Add(Me.txtCode)
        Me.PanelBody.Controls.Add(Me.CommPercent)
        Me.PanelBody.Controls.Add(Me.CommAmt)
        Me.PanelBody.Controls.Add(Me.QuartFirst)
        Me.PanelBody.Controls.Add(Me.QuartSecond)
        Me.PanelBody.Controls.Add(Me.QuartThird)
        Me.PanelBody.Controls.Add(Me.QuartFourth)
        Me.PanelBody.Controls.Add(Me.HalfYearlyFirst)
        Me.PanelBody.Controls.Add(Me.HalfYearlySecond)
        Me.PanelBody.Controls.Add(Me.YearlyTarget)
        Me.PanelBody.Controls.Add(Me.Yearly)
        Me.PanelBody.Controls.Add(Me.GroupBox1)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(640, 230)
        Me.PanelBody.TabIndex = 0
        '
        'lblSalesMan
        '
        Me.lblSalesMan.AutoSize = True
        Me.lblSalesMan.Location = New System.Drawing.Point(8, 14)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.Size = New System.Drawing.Size(70, 15)
        Me.lblSalesMan.TabIndex = 20
        Me.lblSalesMan.Text = "Sales Man"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(440, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Year"
        '
        'LabelCommissionType
        '
        Me.LabelCommissionType.AutoSize = True
        Me.LabelCommissionType.Location = New System.Drawing.Point(8, 50)
        Me.LabelCommissionType.Name = "LabelCommissionType"
        Me.LabelCommissionType.Size = New System.Drawing.Size(95, 15)
        Me.LabelCommissionType.TabIndex = 22
        Me.LabelCommissionType.Text = "Commission By"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 92)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(95, 15)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Commission %"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(250, 92)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 15)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "Commission Amount"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 135)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 15)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Quarterly Target"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 165)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 15)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "Half Yearly Target"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 195)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 15)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Yearly Target"
        '
        'txtSalesMan
        '
        Me.txtSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSalesMan.Location = New System.Drawing.Point(120, 10)
        Me.txtSalesMan.MaxLength = 50
        Me.txtSalesMan.Name = "txtSalesMan"
        Me.txtSalesMan.Size = New System.Drawing.Size(200, 21)
        Me.txtSalesMan.TabIndex = 1
        '
        'txtCode
        '
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.Location = New System.Drawing.Point(330, 10)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(90, 21)
        Me.txtCode.TabIndex = 2
        '
        'CommPercent
        '
        Me.CommPercent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CommPercent.Location = New System.Drawing.Point(120, 88)
        Me.CommPercent.Name = "CommPercent"
        Me.CommPercent.Size = New System.Drawing.Size(100, 21)
        Me.CommPercent.TabIndex = 5
        '
        'CommAmt
        '
        Me.CommAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CommAmt.Location = New System.Drawing.Point(380, 88)
        Me.CommAmt.Name = "CommAmt"
        Me.CommAmt.Size = New System.Drawing.Size(100, 21)
        Me.CommAmt.TabIndex = 6
        '
        'QuartFirst
        '
        Me.QuartFirst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuartFirst.Location = New System.Drawing.Point(120, 131)
        Me.QuartFirst.Name = "QuartFirst"
        Me.QuartFirst.Size = New System.Drawing.Size(90, 21)
        Me.QuartFirst.TabIndex = 7
        '
        'QuartSecond
        '
        Me.QuartSecond.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuartSecond.Location = New System.Drawing.Point(215, 131)
        Me.QuartSecond.Name = "QuartSecond"
        Me.QuartSecond.Size = New System.Drawing.Size(90, 21)
        Me.QuartSecond.TabIndex = 8
        '
        'QuartThird
        '
        Me.QuartThird.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuartThird.Location = New System.Drawing.Point(310, 131)
        Me.QuartThird.Name = "QuartThird"
        Me.QuartThird.Size = New System.Drawing.Size(90, 21)
        Me.QuartThird.TabIndex = 9
        '
        'QuartFourth
        '
        Me.QuartFourth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.QuartFourth.Location = New System.Drawing.Point(405, 131)
        Me.QuartFourth.Name = "QuartFourth"
        Me.QuartFourth.Size = New System.Drawing.Size(90, 21)
        Me.QuartFourth.TabIndex = 10
        '
        'HalfYearlyFirst
        '
        Me.HalfYearlyFirst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HalfYearlyFirst.Location = New System.Drawing.Point(120, 161)
        Me.HalfYearlyFirst.Name = "HalfYearlyFirst"
        Me.HalfYearlyFirst.Size = New System.Drawing.Size(90, 21)
        Me.HalfYearlyFirst.TabIndex = 11
        '
        'HalfYearlySecond
        '
        Me.HalfYearlySecond.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HalfYearlySecond.Location = New System.Drawing.Point(215, 161)
        Me.HalfYearlySecond.Name = "HalfYearlySecond"
        Me.HalfYearlySecond.Size = New System.Drawing.Size(90, 21)
        Me.HalfYearlySecond.TabIndex = 12
        '
        'YearlyTarget
        '
        Me.YearlyTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.YearlyTarget.Location = New System.Drawing.Point(120, 191)
        Me.YearlyTarget.Name = "YearlyTarget"
        Me.YearlyTarget.Size = New System.Drawing.Size(90, 21)
        Me.YearlyTarget.TabIndex = 13
        '
        'Yearly
        '
        Me.Yearly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Yearly.FormattingEnabled = True
        Me.Yearly.Items.AddRange(New Object() {"---Select---", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030", "2031", "2032", "2033", "2034", "2035", "2036", "2037", "2038", "2039", "2040", "2041", "2042", "2043", "2044", "2045", "2046", "2047", "2048", "2049", "2050"})
        Me.Yearly.Location = New System.Drawing.Point(480, 10)
        Me.Yearly.Name = "Yearly"
        Me.Yearly.Size = New System.Drawing.Size(90, 23)
        Me.Yearly.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadiobuttonQuarterly)
        Me.GroupBox1.Controls.Add(Me.RadioButtonHalfYearly)
        Me.GroupBox1.Controls.Add(Me.RadioButtonYearly)
        Me.GroupBox1.Location = New System.Drawing.Point(120, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 40)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'RadiobuttonQuarterly
        '
        Me.RadiobuttonQuarterly.Location = New System.Drawing.Point(10, 13)
        Me.RadiobuttonQuarterly.Name = "RadiobuttonQuarterly"
        Me.RadiobuttonQuarterly.Size = New System.Drawing.Size(100, 20)
        Me.RadiobuttonQuarterly.TabIndex = 0
        Me.RadiobuttonQuarterly.Text = "Quarterly"
        '
        'RadioButtonHalfYearly
        '
        Me.RadioButtonHalfYearly.Location = New System.Drawing.Point(130, 13)
        Me.RadioButtonHalfYearly.Name = "RadioButtonHalfYearly"
        Me.RadioButtonHalfYearly.Size = New System.Drawing.Size(100, 20)
        Me.RadioButtonHalfYearly.TabIndex = 1
        Me.RadioButtonHalfYearly.Text = "Half Yearly"
        '
        'RadioButtonYearly
        '
        Me.RadioButtonYearly.Location = New System.Drawing.Point(250, 13)
        Me.RadioButtonYearly.Name = "RadioButtonYearly"
        Me.RadioButtonYearly.Size = New System.Drawing.Size(100, 20)
        Me.RadioButtonYearly.TabIndex = 2
        Me.RadioButtonYearly.Text = "Yearly"
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 273)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(640, 42)
        Me.panelFooter.TabIndex = 1
        '
        'FormSalesManComm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(640, 315)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormSalesManComm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Man Commission"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents lblSalesMan As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelCommissionType As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents txtSalesMan As System.Windows.Forms.TextBox
    Private WithEvents txtCode As System.Windows.Forms.TextBox
    Private WithEvents CommPercent As System.Windows.Forms.TextBox
    Private WithEvents CommAmt As System.Windows.Forms.TextBox
    Private WithEvents QuartFirst As System.Windows.Forms.TextBox
    Private WithEvents QuartSecond As System.Windows.Forms.TextBox
    Private WithEvents QuartThird As System.Windows.Forms.TextBox
    Private WithEvents QuartFourth As System.Windows.Forms.TextBox
    Private WithEvents HalfYearlyFirst As System.Windows.Forms.TextBox
    Private WithEvents HalfYearlySecond As System.Windows.Forms.TextBox
    Private WithEvents YearlyTarget As System.Windows.Forms.TextBox
    Friend WithEvents Yearly As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadiobuttonQuarterly As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonHalfYearly As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonYearly As System.Windows.Forms.RadioButton
    Private WithEvents panelFooter As System.Windows.Forms.Panel
End Class
End Namespace
