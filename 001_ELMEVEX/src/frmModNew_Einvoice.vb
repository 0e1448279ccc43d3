' Plain data holders with no behaviour of their own: each class only stores values that callers
' set and read back. RootObject holds a list of B2b, each B2b a list of Inv, each Inv a list of
' Itm, and each Itm one ItmDet, so a full tree is built top down, creating each list before adding
' to it. SellerDtls, ShipDtls and TranDtls keep every value in a private field behind a get/set
' property that stores and returns it unchanged. Example groups a numeric status, one ResponseData
' and an array of Infodtl, each of which carries its own array of Desc.
Namespace ELMEVEX
''' <summary>
''' The amounts are Double while rt is Integer, so rt holds whole numbers only; nothing here checks
''' that the amounts agree with each other or with rt.
''' </summary>
Public Class ItmDet
    Public Property txval As Double
    Public Property rt As Integer
    Public Property iamt As Double
    Public Property camt As Double
    Public Property samt As Double
    Public Property csamt As Double
End Class
Public Class Itm
    Public Property num As Integer
    ''' <summary>
    ''' This stays Nothing until it is assigned, so code that reads itm_det from a new Itm must set
    ''' it first.
    ''' </summary>
    Public Property itm_det As ItmDet
End Class
Public Class Inv
    Public Property inum As String
    ''' <summary>
    ''' The date is kept as a String, so its format is whatever the caller stores; no parsing or
    ''' check happens here.
    ''' </summary>
    Public Property idt As String
    Public Property val As Double
    Public Property pos As String
    Public Property rchrg As String
    Public Property inv_typ As String
    ''' <summary>
    ''' The class never creates this list: on a new Inv, itms is Nothing, and calling Add before
    ''' assigning a List raises a NullReferenceException.
    ''' </summary>
    Public Property itms As List(Of Itm)
End Class
Public Class B2b
    Public Property ctin As String
    ''' <summary>
    ''' Like itms, this list is Nothing on a new B2b until a List is assigned.
    ''' </summary>
    Public Property inv As List(Of Inv)
End Class
Public Class RootObject
    Public Property gstin As String
    Public Property fp As String
    Public Property version As String
    Public Property hash As String
    ''' <summary>
    ''' This list is Nothing on a new RootObject, so the B2b list must be assigned before any entry
    ''' is added.
    ''' </summary>
    Public Property b2b As List(Of B2b)

End Class


''' <summary>
''' Properties declared without an access modifier are Public in a VB class. Every setter stores the
''' value as given, with no trimming or check, so empty strings and Nothing pass through unchanged.
''' </summary>
Public Class SellerDtls

    Private _gstin As String
    Private _lglNm As String
    Private _trdNm As String
    Private _pos As String
    Private _addr1 As String
    Private _addr2 As String
    Private _loc As String
    Private _stcd As String
    Private _pin As String
    Private _ph As String
    Private _em As String

    Property Gstin() As String
        Get
            Return _gstin
        End Get
        Set(ByVal value As String)

            _gstin = value
        End Set
    End Property

    Property LglNm() As String
        Get
            Return _lglNm
        End Get
        Set(ByVal value As String)

            _lglNm = value
        End Set
    End Property

    Property TrdNm() As String
        Get
            Return _trdNm
        End Get
        Set(ByVal value As String)

            _trdNm = value
        End Set
    End Property
    Property Pos() As String
        Get
            Return _pos
        End Get
        Set(ByVal value As String)

            _pos = value
        End Set
    End Property
    Property Addr1() As String
        Get
            Return _addr1
        End Get
        Set(ByVal value As String)

            _addr1 = value
        End Set
    End Property
    Property Addr2() As String
        Get
            Return _addr2
        End Get
        Set(ByVal value As String)

            _addr2 = value
        End Set
    End Property
    Property Loc() As String
        Get
            Return _loc
        End Get
        Set(ByVal value As String)

            _loc = value
        End Set
    End Property
    Property Pin() As String
        Get
            Return _pin
        End Get
        Set(ByVal value As String)

            _pin = value
        End Set
    End Property
    Property StCd() As String
        Get
            Return _stcd
        End Get
        Set(ByVal value As String)

            _stcd = value
        End Set
    End Property

    Property Ph() As String
        Get
            Return _ph
        End Get
        Set(ByVal value As String)

            _ph = value
        End Set
    End Property

    Property Em() As String
        Get
            Return _em
        End Get
        Set(ByVal value As String)

            _em = value
        End Set
    End Property
End Class
''' <summary>
''' The property pattern matches SellerDtls but has no Pos, Ph or Em, so code that copies one into
''' the other must skip those three.
''' </summary>
Public Class ShipDtls

    Private _gstin As String
    Private _lglNm As String
    Private _trdNm As String
    Private _addr1 As String
    Private _addr2 As String
    Private _loc As String
    Private _pin As String
    Private _stcd As String


    Property Gstin() As String
        Get
            Return _gstin
        End Get
        Set(ByVal value As String)

            _gstin = value
        End Set
    End Property

    Property LglNm() As String
        Get
            Return _lglNm
        End Get
        Set(ByVal value As String)

            _lglNm = value
        End Set
    End Property

    Property TrdNm() As String
        Get
            Return _trdNm
        End Get
        Set(ByVal value As String)

            _trdNm = value
        End Set
    End Property

    Property Addr1() As String
        Get
            Return _addr1
        End Get
        Set(ByVal value As String)

            _addr1 = value
        End Set
    End Property
    Property Addr2() As String
        Get
            Return _addr2
        End Get
        Set(ByVal value As String)

            _addr2 = value
        End Set
    End Property
    Property StCd() As String
        Get
            Return _stcd
        End Get
        Set(ByVal value As String)

            _stcd = value
        End Set
    End Property
    Property Loc() As String
        Get
            Return _loc
        End Get
        Set(ByVal value As String)

            _loc = value
        End Set
    End Property
    Property Pin() As String
        Get
            Return _pin
        End Get
        Set(ByVal value As String)

            _pin = value
        End Set
    End Property

End Class
''' <summary>
''' Every member is a String, including AckNo, AckDt, EwbNo, EwbDt and EwbValidTill, so each holds
''' exactly the text assigned and none is converted.
''' </summary>
Public Class ResponseData
    Public Property AckNo As String
    Public Property AckDt As String
    Public Property Irn As String
    Public Property SignedInvoice As String
    Public Property SignedQrCode As String
    Public Property Status As String
    Public Property JwtIssuer As String

    Public Property EwbNo As String
    Public Property EwbDt As String
    Public Property EwbValidTill As String
    Public Property Remarks As String
End Class
Public Class Desc
    Public Property ErrorCode As String
    Public Property ErrorMessage As String
End Class

Public Class Infodtl

    Public Property InfCd As String
    ''' <summary>
    ''' This is an array, not a List: it is Nothing until assigned and its length is fixed once
    ''' created, so adding a Desc means allocating a new array.
    ''' </summary>
    Public Property Desc As Desc()
End Class
Public Class Example
    Public Property status_cd As Integer
    Public Property response_data As ResponseData
    ''' <summary>
    ''' This array is also Nothing on a new Example, so readers must check for Nothing before
    ''' looping over it.
    ''' </summary>
    Public Property infodtls As Infodtl()
End Class
''' <summary>
''' Every field is a String, including RegRev and IgstOnIntra, so any flag-like value is stored as
''' text exactly as set, using the same field-backed property pattern as SellerDtls.
''' </summary>
Public Class TranDtls
    Private _taxSch As String
    Private _supTyp As String
    Private _ecmGstin As String
    Private _regRev As String
    Private _igstOnIntra As String


    Property TaxSch() As String
        Get
            Return _taxSch
        End Get
        Set(ByVal value As String)

            _taxSch = value
        End Set
    End Property

    Property SupTyp() As String
        Get
            Return _supTyp
        End Get
        Set(ByVal value As String)

            _supTyp = value
        End Set
    End Property

    Property EcmGstin() As String
        Get
            Return _ecmGstin
        End Get
        Set(ByVal value As String)

            _ecmGstin = value
        End Set
    End Property
    Property RegRev() As String
        Get
            Return _regRev
        End Get
        Set(ByVal value As String)

            _regRev = value
        End Set
    End Property

    Property IgstOnIntra() As String
        Get
            Return _igstOnIntra
        End Get
        Set(ByVal value As String)

            _igstOnIntra = value
        End Set
    End Property
End Class
End Namespace
