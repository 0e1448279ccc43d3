Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBarChart_Category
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
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title4 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.BChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CloseButton = New CloseButton.CloseButton()
        Me.Ckh3D = New System.Windows.Forms.CheckBox()
        Me.ChkType = New System.Windows.Forms.CheckBox()
        CType(Me.BChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BChart
        '
        Me.BChart.BackColor = System.Drawing.Color.Transparent
        ChartArea2.Area3DStyle.Inclination = 45
        ChartArea2.Area3DStyle.IsRightAngleAxes = False
        ChartArea2.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.BackColor = System.Drawing.SystemColors.Info
        ChartArea2.BackSecondaryColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        ChartArea2.Name = "ChartArea1"
        Me.BChart.ChartAreas.Add(ChartArea2)
        Legend2.Name = "Legend1"
        Me.BChart.Legends.Add(Legend2)
        Me.BChart.Location = New System.Drawing.Point(5, 35)
        Me.BChart.Name = "BChart"
        Series2.ChartArea = "ChartArea1"
        Series2.Color = System.Drawing.Color.CornflowerBlue
        Series2.IsValueShownAsLabel = True
        Series2.LabelAngle = 90
        Series2.Legend = "Legend1"
        Series2.Name = "Unit"
        Series2.YValuesPerPoint = 2
        Series3.ChartArea = "ChartArea1"
        Series3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Series3.IsValueShownAsLabel = True
        Series3.LabelAngle = 90
        Series3.Legend = "Legend1"
        Series3.Name = "Value"
        Series3.YValuesPerPoint = 2
        Me.BChart.Series.Add(Series2)
        Me.BChart.Series.Add(Series3)
        Me.BChart.Size = New System.Drawing.Size(1290, 396)
        Me.BChart.TabIndex = 0
        Me.BChart.Text = "Chart1"
        Title2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Title2.DockingOffset = 3
        Title2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.ForeColor = System.Drawing.Color.Blue
        Title2.Name = "Left"
        Title2.Text = "Amount"
        Title3.Font = New System.Drawing.Font("Segoe UI", 12.0!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.ForeColor = System.Drawing.Color.Blue
        Title3.Name = "Top"
        Title3.Text = "MonthWise Category Sales Report"
        Title4.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Title4.DockingOffset = -3
        Title4.Font = New System.Drawing.Font("Segoe UI", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Title4.ForeColor = System.Drawing.Color.Blue
        Title4.Name = "Bottom"
        Title4.Text = "Months"
        Me.BChart.Titles.Add(Title2)
        Me.BChart.Titles.Add(Title3)
        Me.BChart.Titles.Add(Title4)
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Red
        Me.CloseButton.Location = New System.Drawing.Point(1275, 5)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.TabStop = False
        '
        'Ckh3D
        '
        Me.Ckh3D.AutoSize = True
        Me.Ckh3D.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ckh3D.Location = New System.Drawing.Point(1007, 5)
        Me.Ckh3D.Name = "Ckh3D"
        Me.Ckh3D.Size = New System.Drawing.Size(102, 21)
        Me.Ckh3D.TabIndex = 2
        Me.Ckh3D.Text = "For 3D View"
        Me.Ckh3D.UseVisualStyleBackColor = True
        '
        'ChkType
        '
        Me.ChkType.AutoSize = True
        Me.ChkType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkType.Location = New System.Drawing.Point(847, 5)
        Me.ChkType.Name = "ChkType"
        Me.ChkType.Size = New System.Drawing.Size(111, 21)
        Me.ChkType.TabIndex = 2
        Me.ChkType.Text = "For Line View"
        Me.ChkType.UseVisualStyleBackColor = True
        '
        'FormBarChart_Category
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(1300, 458)
        Me.Controls.Add(Me.ChkType)
        Me.Controls.Add(Me.Ckh3D)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.BChart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormBarChart_Category"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormBarChart"
        CType(Me.BChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents CloseButton As CloseButton.CloseButton
    Friend WithEvents Ckh3D As System.Windows.Forms.CheckBox
    Friend WithEvents ChkType As System.Windows.Forms.CheckBox
End Class
End Namespace
