' Holds one bill record as six properties, each a plain Get/Set over its own private field, with
' no validation and no derived values. SalesBillDate stays a String, so nothing here parses it or
' checks its format. A new instance starts with Nothing strings and zero numbers until a caller
' sets them.
Namespace ELMEVEX
Public Class OutStandingBillsMaster
    Private salesbillnos As String
    Private salesbilldates As String
    ''' <summary>
    ''' As a Double, Balance can carry binary rounding error when many bills are summed.
    ''' </summary>
    Private balances As Double
    Private types As String
    Private customercodes As String
    ''' <summary>
    ''' Ids stored as Double still compare exactly with = for whole numbers up to 2^53.
    ''' </summary>
    Private companyids As Double
    Public Property SalesBillNo() As String
        Get
            Return salesbillnos
        End Get
        Set(ByVal value As String)
            salesbillnos = value
        End Set
    End Property

    Public Property SalesBillDate() As String
        Get
            Return salesbilldates
        End Get
        Set(ByVal value As String)
            salesbilldates = value
        End Set
    End Property

    Public Property Balance() As Double
        Get
            Return balances
        End Get
        Set(ByVal value As Double)
            balances = value
        End Set
    End Property

    Public Property Type() As String
        Get
            Return types
        End Get
        Set(ByVal value As String)
            types = value
        End Set
    End Property

    Public Property CustomerCode() As String
        Get
            Return customercodes
        End Get
        Set(ByVal value As String)
            customercodes = value
        End Set
    End Property

    Public Property CompanyId() As Double
        Get
            Return companyids
        End Get
        Set(ByVal value As Double)
            companyids = value
        End Set
    End Property
End Class
End Namespace
