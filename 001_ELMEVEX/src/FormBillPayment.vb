' Not yet written: stands as a bare form.
Namespace ELMEVEX
Public Class FormBillPayment
    Inherits System.Windows.Forms.Form
    Friend WithEvents tbrGeneral As New System.Windows.Forms.ToolBar
End Class
End Namespace
