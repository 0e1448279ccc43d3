Namespace ELMEVEX
Public Class UserWelcome

    ''' <summary>
    ''' The main window fills Label3 with the user's name and starts Timer1; the greeting closes
    ''' itself when the timer first ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Close()
    End Sub

End Class
End Namespace
