' Holds a name and an address as six String properties, each a direct wrapper over its own private
' field. It has no Gstin, Ph or Em members, and no property affects another, so the order of
' assignment does not matter.
Namespace ELMEVEX
Public Class DispDtls
    Private _nm As String
    Private _addr1 As String
    Private _addr2 As String
    Private _loc As String
    Private _stcd As String
    Private _pin As String

    Public Property Nm As String
        Get
            Return _nm
        End Get
        Set(value As String)
            _nm = value
        End Set
    End Property
    Public Property Addr1 As String
        Get
            Return _addr1
        End Get
        Set(value As String)
            _addr1 = value
        End Set
    End Property
    Public Property Addr2 As String
        Get
            Return _addr2
        End Get
        Set(value As String)
            _addr2 = value
        End Set
    End Property
    Public Property StCd As String
        Get
            Return _stcd
        End Get
        Set(value As String)
            _stcd = value
        End Set
    End Property
    Public Property Loc As String
        Get
            Return _loc
        End Get
        Set(value As String)
            _loc = value
        End Set
    End Property
    ''' <summary>
    ''' Pin is a String here, so an empty string stays distinct from an unset value, which is
    ''' Nothing.
    ''' </summary>
    Public Property Pin As String
        Get
            Return _pin
        End Get
        Set(value As String)
            _pin = value
        End Set
    End Property
End Class
End Namespace
