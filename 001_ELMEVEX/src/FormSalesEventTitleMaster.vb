' Not yet written: stands as a bare form until its area's issue writes the screen.
Namespace ELMEVEX
Public Class FormSalesEventTitleMaster
    Inherits System.Windows.Forms.Form
    Friend WithEvents tbrGeneral As New System.Windows.Forms.ToolBar
End Class
End Namespace
