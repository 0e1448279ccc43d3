' Not yet written: stands as a bare form.
Namespace ELMEVEX
Public Class FrmMACAddress
    Inherits System.Windows.Forms.Form
End Class
End Namespace
