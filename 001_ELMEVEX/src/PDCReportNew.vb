' Not opened: the start-up PDC alert (MdiMain's load) opens PDCReport, the written PDC report; this bare form stays as a file.
Namespace ELMEVEX
Public Class PDCReportNew
    Inherits System.Windows.Forms.Form
End Class
End Namespace
