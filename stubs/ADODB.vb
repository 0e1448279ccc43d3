' Stand-in for ADODB (the ActiveX Data Objects COM library): only the Connection and its
' ConnectionString, which Common.vb names; nothing opens it.
Namespace ADODB
    Public Class Connection
        Public Property ConnectionString As String
    End Class
End Namespace
