Namespace ELMEVEX
Partial Class FrmExcelExportGSTR1
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Chckb2b As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ChckB2CL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents AxfpSpread1 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread2 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread3 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabGSTR1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GridVoucherCLFC As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridVoucherDTL As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GridB2BSEZ As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GridB2CL As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GridB2CS As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GridCdnr As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridCdnur As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridHSN As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents GridHSNHypl As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents GridDocSmy As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents GridDocSmyHypl As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents GridExemp As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread4 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread5 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridAxfpSpread4 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread6 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread7 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread8 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread9 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread10 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread11 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread12 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread13 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread14 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread15 As AxFPUSpreadADO.AxfpSpread
End Class
End Namespace
