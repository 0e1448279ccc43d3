' Three string properties with no checks; item holds one instance through BchDtls.
Namespace ELMEVEX
Public Class BchDtls
    Public Property Nm As String
    Public Property ExpDt As String
    Public Property WrDt As String
End Class
End Namespace
