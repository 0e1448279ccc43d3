' Holds three String values, Typ, No and Dt, each a direct wrapper over its own field. Dt is not
' parsed, so whatever date text the caller supplies is stored unchanged.
Namespace ELMEVEX
Public Class DocDtls
    Private _typ As String
    Private _no As String
    Private _dt As String

    Public Property Typ As String
        Get
            Return _typ
        End Get
        Set(value As String)
            _typ = value
        End Set
    End Property
    Public Property No As String
        Get
            Return _no
        End Get
        Set(value As String)
            _no = value
        End Set
    End Property
    Public Property Dt As String
        Get
            Return _dt
        End Get
        Set(value As String)
            _dt = value
        End Set
    End Property
End Class
End Namespace
