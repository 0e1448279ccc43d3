' Holds one party's details as eleven independent String properties. Each property is a plain get
' and set over its own private field, with no validation, trimming or cross-field checks. No
' member reads or changes another, so callers can fill the object and read it back in any order.
' Every property stays Nothing until it is assigned.
Namespace ELMEVEX
Public Class BuyerDtls
    Private _gstin As String
    Private _lglNm As String
    Private _trdNm As String
    Private _pos As String
    Private _addr1 As String
    Private _addr2 As String
    Private _loc As String
    ''' <summary>
    ''' _pin and _ph are Strings, so leading zeros and any separators are kept exactly as given,
    ''' unlike the Integer pincodes in EwayBillhdr.
    ''' </summary>
    Private _pin As String
    Private _ph As String
    Private _stcd As String
    Private _em As String

    Public Property Gstin As String
        Get
            Return _gstin
        End Get
        Set(value As String)
            _gstin = value
        End Set
    End Property
    Public Property LglNm As String
        Get
            Return _lglNm
        End Get
        Set(value As String)
            _lglNm = value
        End Set
    End Property
    Public Property TrdNm As String
        Get
            Return _trdNm
        End Get
        Set(value As String)
            _trdNm = value
        End Set
    End Property
    Public Property Pos As String
        Get
            Return _pos
        End Get
        Set(value As String)
            _pos = value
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
    ''' <summary>
    ''' StCd is a String, so a code written with a leading zero, such as "07", keeps it. Nothing
    ''' links StCd to Pos or checks that the two agree.
    ''' </summary>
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
    Public Property Pin As String
        Get
            Return _pin
        End Get
        Set(value As String)
            _pin = value
        End Set
    End Property
    Public Property Ph As String
        Get
            Return _ph
        End Get
        Set(value As String)
            _ph = value
        End Set
    End Property
    Public Property Em As String
        Get
            Return _em
        End Get
        Set(value As String)
            _em = value
        End Set
    End Property
End Class
End Namespace
