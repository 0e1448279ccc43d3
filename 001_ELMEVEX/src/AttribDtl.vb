' Holds two string properties with no checks; item keeps an array of these.
Namespace ELMEVEX
Public Class AttribDtl
    Public Property Nm As String
    Public Property Val As String
End Class
End Namespace
