' Not yet written: stands as a bare form until its area's issue writes the screen.
Namespace ELMEVEX
Public Class FrmMACAddress
    Inherits System.Windows.Forms.Form
End Class
End Namespace
