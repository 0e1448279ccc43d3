' A fixed-size window that stays on top, with a moving marquee bar and a fixed wait message; it
' has no control box, so only code can close it.
Namespace ELMEVEX
''' <summary>
''' Small processing window: Common.ShowForm shows it with ShowDialog on its own thread while a long
''' job runs, and CloseProcessingWindow ends that thread.
''' </summary>
Public Class PleaseWait
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelWait As System.Windows.Forms.Label
    ''' <summary>
    ''' The marquee style animates on its own, so the long job never has to report a progress value.
    ''' </summary>
    Friend WithEvents ProgressBarWait As System.Windows.Forms.ProgressBar

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.LabelWait = New System.Windows.Forms.Label
        Me.ProgressBarWait = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        Me.LabelWait.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelWait.ForeColor = System.Drawing.Color.Navy
        Me.LabelWait.Location = New System.Drawing.Point(12, 12)
        Me.LabelWait.Size = New System.Drawing.Size(276, 24)
        Me.LabelWait.Text = "Processing, Please Wait..."
        Me.LabelWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ProgressBarWait.Location = New System.Drawing.Point(12, 44)
        Me.ProgressBarWait.Size = New System.Drawing.Size(276, 18)
        Me.ProgressBarWait.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ClientSize = New System.Drawing.Size(300, 76)
        Me.Controls.Add(Me.LabelWait)
        Me.Controls.Add(Me.ProgressBarWait)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "PleaseWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Wait"
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub

End Class
End Namespace
