' Stand-in for the CloseButton.CloseButton user control: a small square that draws a white cross on its
' BackColor and raises Click (and Load, as any UserControl) for the form headers that host it.
Namespace CloseButton
    Public Class CloseButton
        Inherits UserControl

        Public Sub New()
            Size = New Size(21, 22)
            BackColor = Color.Red
            Cursor = Cursors.Hand
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(Color.White, 2)
                e.Graphics.DrawLine(p, 5, 5, Width - 6, Height - 6)
                e.Graphics.DrawLine(p, Width - 6, 5, 5, Height - 6)
            End Using
        End Sub
    End Class
End Namespace
