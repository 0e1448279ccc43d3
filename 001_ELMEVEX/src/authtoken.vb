' Holds three String values, Status, Authtoken and Sek, as plain properties inside a region. Each
' is unchecked and stays Nothing until it is assigned.
Namespace ELMEVEX
Public Class authtoken
#Region "property"
    Private _status As String
    Private _authtoken As String
    Private _sek As String
    Public Property Status As String
        Get
            Return _status
        End Get
        Set(value As String)
            _status = value
        End Set
    End Property
    Public Property Authtoken As String
        Get
            Return _authtoken
        End Get
        Set(value As String)
            _authtoken = value
        End Set
    End Property
    ''' <summary>
    ''' Authtoken and Sek are held as ordinary strings with no clearing, so they live as long as
    ''' this object is referenced.
    ''' </summary>
    Public Property Sek As String
        Get
            Return _sek
        End Get
        Set(value As String)
            _sek = value
        End Set
    End Property
#End Region
End Class
End Namespace
