' Holds one item record as plain values: each private field backs exactly one public read-write
' property that stores and returns it unchanged, with no validation or conversion. Nothing in the
' class links one field to another, so properties can be set in any order and the object reports
' whatever was last assigned.
Namespace ELMEVEX
Public Class ExcelMaster
    ''' <summary>
    ''' String fields such as this one stay Nothing until assigned, so code reading Product,
    ''' Category, Hsncode, Itemcode, Brand or the unit names must handle Nothing as well as empty
    ''' text.
    ''' </summary>
    Private products As String
    Public Property Product() As String
        Get
            Return products
        End Get
        Set(ByVal value As String)
            products = value
        End Set
    End Property
    Private categorys As String
    Public Property Category() As String
        Get
            Return categorys
        End Get
        Set(ByVal value As String)
            categorys = value
        End Set
    End Property
    Private hsncodes As String
    Public Property Hsncode() As String
        Get
            Return hsncodes
        End Get
        Set(ByVal value As String)
            hsncodes = value
        End Set
    End Property
    Private itemcodes As String
    Public Property Itemcode() As String
        Get
            Return itemcodes
        End Get
        Set(ByVal value As String)
            itemcodes = value
        End Set
    End Property
    ''' <summary>
    ''' As a Double, StockQty starts at 0, so an item whose quantity was never set looks the same as
    ''' one with zero stock.
    ''' </summary>
    Private stockqtys As Double
    Public Property StockQty() As Double
        Get
            Return stockqtys
        End Get
        Set(ByVal value As Double)
            stockqtys = value
        End Set
    End Property
    Private pri_units As String
    Public Property Pri_Unit() As String
        Get
            Return pri_units
        End Get
        Set(ByVal value As String)
            pri_units = value
        End Set
    End Property
    Private sec_units As String
    Public Property Sec_Unit() As String
        Get
            Return sec_units
        End Get
        Set(ByVal value As String)
            sec_units = value
        End Set
    End Property
    ''' <summary>
    ''' ConvQty is kept apart from Pri_Unit and Sec_Unit; this class never converts quantities
    ''' between the two units or checks that the value is positive.
    ''' </summary>
    Private convQtys As Double
    Public Property ConvQty() As Double
        Get
            Return convQtys
        End Get
        Set(ByVal value As Double)
            convQtys = value
        End Set
    End Property
    Private brands As String
    Public Property Brand() As String
        Get
            Return brands
        End Get
        Set(ByVal value As String)
            brands = value
        End Set
    End Property
    ''' <summary>
    ''' PuchaseRate and SalesRate are independent, and neither is checked for sign or compared with
    ''' the other.
    ''' </summary>
    Private puchaseRates As Double
    Public Property PuchaseRate() As Double
        Get
            Return puchaseRates
        End Get
        Set(ByVal value As Double)
            puchaseRates = value
        End Set
    End Property
    Private salesRates As Double
    Public Property SalesRate() As Double
        Get
            Return salesRates
        End Get
        Set(ByVal value As Double)
            salesRates = value
        End Set
    End Property
    ''' <summary>
    ''' VatPer, CgstPer and SgstPer are stored separately and never summed or compared here, so any
    ''' combined percentage must be worked out by the caller.
    ''' </summary>
    Private vatPers As Double
    Public Property VatPer() As Double
        Get
            Return vatPers
        End Get
        Set(ByVal value As Double)
            vatPers = value
        End Set
    End Property
    Private cgstpers As Double
    Public Property CgstPer() As Double
        Get
            Return cgstpers
        End Get
        Set(ByVal value As Double)
            cgstpers = value
        End Set
    End Property
    Private sgstpers As Double
    Public Property SgstPer() As Double
        Get
            Return sgstpers
        End Get
        Set(ByVal value As Double)
            sgstpers = value
        End Set
    End Property

End Class
End Namespace
