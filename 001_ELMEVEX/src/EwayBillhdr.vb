' Holds the header values for one document as plain properties: document identifiers, From and To
' parties with addresses, pincodes and state codes, value totals, and transport fields. Every
' property is a direct get and set over its own private field, so nothing is validated, derived or
' kept consistent here. For example, TotInvValue is not recomputed from the other values, and
' ActFromStateCode is not synced with FromStateCode. _fromStateCode is the only field with an
' initialiser; it starts as "0", and every other field starts as Nothing or 0. Callers may fill
' the properties in any order.
Namespace ELMEVEX
Public Class EwayBillhdr
    Private _supplyType As String
    Private _subSupplyType As String
    Private _subSupplyDesc As String
    Private _docType As String
    Private _docNo As String
    Private _docDate As String
    Private _fromGstin As String
    Private _fromTrdName As String
    Private _fromAddr1 As String
    Private _fromAddr2 As String
    Private _fromPlace As String
    ''' <summary>
    ''' Pincodes and the other state codes are Integer, so 0 is both the unset default and a storable value
    ''' and the two cannot be told apart. Any leading zero is dropped.
    ''' </summary>
    Private _fromPincode As Integer
    ''' <summary>
    ''' ActFromStateCode and FromStateCode are stored separately and have different types, so
    ''' setting one never changes the other.
    ''' </summary>
    Private _actFromStateCode As Integer
    ''' <summary>
    ''' _fromStateCode is a String initialised to "0", so an unset value reads as "0" rather than
    ''' Nothing. ToStateCode, by contrast, is an Integer that defaults to 0, so code comparing the
    ''' two must convert one side first: "0" versus 0.
    ''' </summary>
    Private _fromStateCode As String = "0"
    Private _toGstin As String
    Private _toTrdName As String
    Private _toAddr1 As String
    Private _toAddr2 As String
    Private _toPlace As String
    Private _toPincode As Integer
    ''' <summary>
    ''' ActToStateCode and ToStateCode are independent fields of the same type, so a caller must set
    ''' both when both are needed.
    ''' </summary>
    Private _actToStateCode As Integer
    Private _toStateCode As Integer
    Private _transactionType As String
    Private _dispatchFromGSTIN As String
    Private _dispatchFromTradeName As String
    Private _shipToGSTIN As String
    Private _shipToTradeName As String
    ''' <summary>
    ''' _otherValue is a String while every other Value field here is a Double, so it must be parsed
    ''' before it can be added to any total.
    ''' </summary>
    Private _otherValue As String
    ''' <summary>
    ''' The totals are stored exactly as given. Nothing here checks that TotInvValue matches
    ''' TotalValue plus the tax values and OtherValue.
    ''' </summary>
    Private _totalValue As Double
    Private _cgstValue As Double
    Private _sgstValue As Double
    Private _igstValue As Double
    Private _cessValue As Double
    Private _cessNonAdvolValue As Double
    Private _totInvValue As Double

    ''' <summary>
    ''' All of the transport fields are Strings, including the distance and the date, so none of
    ''' them is parsed or range-checked here.
    ''' </summary>
    Private _transporterId As String
    Private _transporterName As String
    Private _transDocNo As String
    Private _transMode As String
    Private _transDistance As String
    Private _transDocDate As String
    Private _vehicleNo As String
    Private _vehicleType As String

    Public Property SupplyType As String
        Get
            Return _supplyType
        End Get
        Set(value As String)
            _supplyType = value
        End Set
    End Property
    Public Property SubSupplyType As String
        Get
            Return _subSupplyType
        End Get
        Set(value As String)
            _subSupplyType = value
        End Set
    End Property
    Public Property SubSupplyDesc As String
        Get
            Return _subSupplyDesc
        End Get
        Set(value As String)
            _subSupplyDesc = value
        End Set
    End Property
    Public Property DocType As String
        Get
            Return _docType
        End Get
        Set(value As String)
            _docType = value
        End Set
    End Property
    ''' <summary>
    ''' docNo starts in lowercase, unlike its sibling properties. VB is case-insensitive, so code
    ''' that writes DocNo still binds to it. However, anything that reads property names by
    ''' reflection, such as a serializer, sees "docNo".
    ''' </summary>
    Public Property docNo As String
        Get
            Return _docNo
        End Get
        Set(value As String)
            _docNo = value
        End Set
    End Property
    Public Property DocDate As String
        Get
            Return _docDate
        End Get
        Set(value As String)
            _docDate = value
        End Set
    End Property

    Public Property FromGstin As String
        Get
            Return _fromGstin
        End Get
        Set(value As String)
            _fromGstin = value
        End Set
    End Property
    Public Property FromTrdName As String
        Get
            Return _fromTrdName
        End Get
        Set(value As String)
            _fromTrdName = value
        End Set
    End Property
    Public Property FromAddr1 As String
        Get
            Return _fromAddr1
        End Get
        Set(value As String)
            _fromAddr1 = value
        End Set
    End Property
    Public Property FromAddr2 As String
        Get
            Return _fromAddr2
        End Get
        Set(value As String)
            _fromAddr2 = value
        End Set
    End Property
    Public Property FromPlace As String
        Get
            Return _fromPlace
        End Get
        Set(value As String)
            _fromPlace = value
        End Set
    End Property
    ''' <summary>
    ''' Under Option Strict Off, a String assigned here is converted at the assignment, so a
    ''' non-numeric value throws InvalidCastException at that point rather than later.
    ''' </summary>
    Public Property FromPincode As Integer
        Get
            Return _fromPincode
        End Get
        Set(value As Integer)
            _fromPincode = value
        End Set
    End Property
    Public Property ActFromStateCode As Integer
        Get
            Return _actFromStateCode
        End Get
        Set(value As Integer)
            _actFromStateCode = value
        End Set
    End Property
    ''' <summary>
    ''' FromStateCode accepts any String, including Nothing, which replaces the "0" default. Assign
    ''' "0" instead of Nothing if other code relies on that default.
    ''' </summary>
    Public Property FromStateCode As String
        Get
            Return _fromStateCode
        End Get
        Set(value As String)
            _fromStateCode = value
        End Set
    End Property
    Public Property ToGstin As String
        Get
            Return _toGstin
        End Get
        Set(value As String)
            _toGstin = value
        End Set
    End Property
    Public Property ToTrdName As String
        Get
            Return _toTrdName
        End Get
        Set(value As String)
            _toTrdName = value
        End Set
    End Property
    Public Property ToAddr1 As String
        Get
            Return _toAddr1
        End Get
        Set(value As String)
            _toAddr1 = value
        End Set
    End Property
    Public Property ToAddr2 As String
        Get
            Return _toAddr2
        End Get
        Set(value As String)
            _toAddr2 = value
        End Set
    End Property
    Public Property ToPlace As String
        Get
            Return _toPlace
        End Get
        Set(value As String)
            _toPlace = value
        End Set
    End Property
    Public Property ToPincode As Integer
        Get
            Return _toPincode
        End Get
        Set(value As Integer)
            _toPincode = value
        End Set
    End Property
    Public Property ActToStateCode As Integer
        Get
            Return _actToStateCode
        End Get
        Set(value As Integer)
            _actToStateCode = value
        End Set
    End Property
    ''' <summary>
    ''' ToStateCode is an Integer while FromStateCode is a String. So "07" survives on the From
    ''' side, but the same code assigned here becomes 7.
    ''' </summary>
    Public Property ToStateCode As Integer
        Get
            Return _toStateCode
        End Get
        Set(value As Integer)
            _toStateCode = value
        End Set
    End Property
    Public Property TransactionType As String
        Get
            Return _transactionType
        End Get
        Set(value As String)
            _transactionType = value
        End Set
    End Property
    ''' <summary>
    ''' The DispatchFrom and ShipTo fields are independent of the From and To parties. Leaving them
    ''' as Nothing does not copy values from FromGstin or ToGstin.
    ''' </summary>
    Public Property DispatchFromGSTIN As String
        Get
            Return _dispatchFromGSTIN
        End Get
        Set(value As String)
            _dispatchFromGSTIN = value
        End Set
    End Property
    Public Property DispatchFromTradeName As String
        Get
            Return _dispatchFromTradeName
        End Get
        Set(value As String)
            _dispatchFromTradeName = value
        End Set
    End Property
    Public Property ShipToGSTIN As String
        Get
            Return _shipToGSTIN
        End Get
        Set(value As String)
            _shipToGSTIN = value
        End Set
    End Property
    Public Property ShipToTradeName As String
        Get
            Return _shipToTradeName
        End Get
        Set(value As String)
            _shipToTradeName = value
        End Set
    End Property
    Public Property OtherValue As String
        Get
            Return _otherValue
        End Get
        Set(value As String)
            _otherValue = value
        End Set
    End Property
    Public Property TotalValue As Double
        Get
            Return _totalValue
        End Get
        Set(value As Double)
            _totalValue = value
        End Set
    End Property
    Public Property CgstValue As Double
        Get
            Return _cgstValue
        End Get
        Set(value As Double)
            _cgstValue = value
        End Set
    End Property
    Public Property SgstValue As Double
        Get
            Return _sgstValue
        End Get
        Set(value As Double)
            _sgstValue = value
        End Set
    End Property
    Public Property IgstValue As Double
        Get
            Return _igstValue
        End Get
        Set(value As Double)
            _igstValue = value
        End Set
    End Property
    Public Property CessValue As Double
        Get
            Return _cessValue
        End Get
        Set(value As Double)
            _cessValue = value
        End Set
    End Property
    Public Property CessNonAdvolValue As Double
        Get
            Return _cessNonAdvolValue
        End Get
        Set(value As Double)
            _cessNonAdvolValue = value
        End Set
    End Property
    ''' <summary>
    ''' TotInvValue is only ever set directly. For example, with TotalValue 1000, CgstValue 90 and
    ''' SgstValue 90, it stays 0 until the caller assigns 1180.
    ''' </summary>
    Public Property TotInvValue As Double
        Get
            Return _totInvValue
        End Get
        Set(value As Double)
            _totInvValue = value
        End Set
    End Property
    Public Property TransporterId As String
        Get
            Return _transporterId
        End Get
        Set(value As String)
            _transporterId = value
        End Set
    End Property
    Public Property TransporterName As String
        Get
            Return _transporterName
        End Get
        Set(value As String)
            _transporterName = value
        End Set
    End Property
  
    ''' <summary>
    ''' TransDocDate is a String like DocDate, so the two dates are never parsed, compared or
    ''' checked for order here.
    ''' </summary>
    Public Property TransDocDate As String
        Get
            Return _transDocDate
        End Get
        Set(value As String)
            _transDocDate = value
        End Set
    End Property
    Public Property TransDocNo As String
        Get
            Return _transDocNo
        End Get
        Set(value As String)
            _transDocNo = value
        End Set
    End Property
    Public Property TransMode As String
        Get
            Return _transMode
        End Get
        Set(value As String)
            _transMode = value
        End Set
    End Property
    ''' <summary>
    ''' TransDistance is a String, so a value like "120" must be parsed before any arithmetic, and a
    ''' blank value stays distinct from "0".
    ''' </summary>
    Public Property TransDistance As String
        Get
            Return _transDistance
        End Get
        Set(value As String)
            _transDistance = value
        End Set
    End Property
    ''' <summary>
    ''' VehicleNo and VehicleType are stored as given; case and spacing are not normalised.
    ''' </summary>
    Public Property VehicleNo As String
        Get
            Return _vehicleNo
        End Get
        Set(value As String)
            _vehicleNo = value
        End Set
    End Property
    Public Property VehicleType As String
        Get
            Return _vehicleType
        End Get
        Set(value As String)
            _vehicleType = value
        End Set
    End Property
End Class
End Namespace
