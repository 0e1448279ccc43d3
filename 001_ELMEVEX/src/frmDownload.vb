' Closes this form whenever its embedded browser would open a new window.
Namespace ELMEVEX
Public Class frmDownload
    Private Sub WebBrowser1_NewWindow(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        Me.Close()
    End Sub
End Class
End Namespace
