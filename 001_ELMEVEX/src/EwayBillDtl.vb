' Holds one product's values as plain properties: three Strings, two Integers and six Doubles,
' each backed by its own private field. No value is validated or derived here, so no rate is ever
' applied to TaxableAmount inside this class. The totals on EwayBillhdr are set separately and are
' not summed from objects of this class.
Namespace ELMEVEX
Public Class EwayBillDtl
    Private _productName As String
    Private _productDesc As String
    ''' <summary>
    ''' HsnCode is an Integer, so any leading zero in a code is lost, and an unset code reads as 0.
    ''' </summary>
    Private _hsnCode As Integer
    ''' <summary>
    ''' Quantity is an Integer, so it cannot hold a fraction. Under Option Strict Off, assigning a
    ''' Double such as 2.5 rounds it by banker's rounding to 2.
    ''' </summary>
    Private _quantity As Integer
    Private _qtyUnit As String
    ''' <summary>
    ''' The rates are Doubles, so a value like 0.1 is held as a binary approximation and sums of
    ''' rates can drift slightly. Round them before comparing or displaying.
    ''' </summary>
    Private _cgstRate As Double
    Private _sgstRate As Double
    Private _igstRate As Double
    Private _cessRate As Double
    Private _cessNonAdvol As Double
    Private _taxableAmount As Double
    Public Property ProductName As String
        Get
            Return _productName
        End Get
        Set(value As String)
            _productName = value
        End Set
    End Property
    Public Property ProductDesc As String
        Get
            Return _productDesc
        End Get
        Set(value As String)
            _productDesc = value
        End Set
    End Property
    Public Property HsnCode As Integer
        Get
            Return _hsnCode
        End Get
        Set(value As Integer)
            _hsnCode = value
        End Set
    End Property
    Public Property Quantity As Integer
        Get
            Return _quantity
        End Get
        Set(value As Integer)
            _quantity = value
        End Set
    End Property
    Public Property QtyUnit As String
        Get
            Return _qtyUnit
        End Get
        Set(value As String)
            _qtyUnit = value
        End Set
    End Property
    Public Property CgstRate As Double
        Get
            Return _cgstRate
        End Get
        Set(value As Double)
            _cgstRate = value
        End Set
    End Property
    Public Property SgstRate As Double
        Get
            Return _sgstRate
        End Get
        Set(value As Double)
            _sgstRate = value
        End Set
    End Property
    Public Property IgstRate As Double
        Get
            Return _igstRate
        End Get
        Set(value As Double)
            _igstRate = value
        End Set
    End Property
    Public Property CessRate As Double
        Get
            Return _cessRate
        End Get
        Set(value As Double)
            _cessRate = value
        End Set
    End Property
    Public Property CessNonAdvol As Double
        Get
            Return _cessNonAdvol
        End Get
        Set(value As Double)
            _cessNonAdvol = value
        End Set
    End Property

    ''' <summary>
    ''' TaxableAmount is independent of Quantity and the rates, so changing either of those never
    ''' updates it.
    ''' </summary>
    Public Property TaxableAmount As Double
        Get
            Return _taxableAmount
        End Get
        Set(value As Double)
            _taxableAmount = value
        End Set
    End Property
End Class
End Namespace
