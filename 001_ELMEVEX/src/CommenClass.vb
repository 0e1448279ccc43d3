' Two plain data holders, UpdateEwbDtls and ValDtls, each made of String properties over private
' backing fields. The getters and setters have no logic, validation or conversion. Callers fill an
' instance by setting properties and read the same values back. The classes share no state and
' need no call order. Every value, including amounts and dates, stays as text, so parsing and
' formatting are left to whoever sets or reads it.
Imports Newtonsoft.Json
Namespace ELMEVEX

    ''' <summary>
    ''' Groups the values for one update keyed by EwbNo. Every field is Nothing until it is set, and
    ''' nothing here requires any of them, so only the consuming code can notice a missing field.
    ''' </summary>
    Public Class UpdateEwbDtls
        Private _EwbNo As String
        Private _vehicleNo As String
        Private _Fromplace As String
        Private _FromState As String
        Private _reasonCode As String
        Private _reasonRem As String
        Private _transDocNo As String
        Private _transDocDate As String
        Private _transMode As String
        Private _vehicleType As String

        ''' <summary>
        ''' The property names are not always cased like their fields: EwbNo over _EwbNo, fromplace
        ''' over _Fromplace. Name-based mapping uses the property spelling, as Newtonsoft.Json does
        ''' with default settings, so renaming a property changes that output.
        ''' </summary>
        Public Property EwbNo() As String
            Get
                Return _EwbNo
            End Get
            Set(ByVal value As String)
                _EwbNo = value
            End Set
        End Property
        Public Property vehicleNo() As String
            Get
                Return _vehicleNo
            End Get
            Set(ByVal value As String)
                _vehicleNo = value
            End Set
        End Property
        Public Property fromplace() As String
            Get
                Return _Fromplace
            End Get
            Set(ByVal value As String)
                _Fromplace = value
            End Set
        End Property
        Public Property fromState() As String
            Get
                Return _FromState
            End Get
            Set(ByVal value As String)
                _FromState = value
            End Set
        End Property
        Public Property reasonCode() As String
            Get
                Return _reasonCode
            End Get
            Set(ByVal value As String)
                _reasonCode = value
            End Set
        End Property
        Public Property reasonRem() As String
            Get
                Return _reasonRem
            End Get
            Set(ByVal value As String)
                _reasonRem = value
            End Set
        End Property
        Public Property TransDocNo() As String
            Get
                Return _transDocNo
            End Get
            Set(ByVal value As String)
                _transDocNo = value
            End Set
        End Property
        ''' <summary>
        ''' The setter checks no date format and accepts any string, including an empty one.
        ''' </summary>
        Public Property TransDocDate() As String
            Get
                Return _transDocDate
            End Get
            Set(ByVal value As String)
                _transDocDate = value
            End Set
        End Property
        Public Property TransMode() As String
            Get
                Return _transMode
            End Get
            Set(ByVal value As String)
                _transMode = value
            End Set
        End Property

        Public Property vehicleType() As String
            Get
                Return _vehicleType
            End Get
            Set(ByVal value As String)
                _vehicleType = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Amounts are kept as strings, so this class does no arithmetic. TotInvVal is not computed
    ''' from AssVal, CgstVal or the others, and an assigned value comes back unchanged even when the
    ''' parts don't add up.
    ''' </summary>
    Public Class ValDtls
        Private _assVal As String
        Private _cgstVal As String
        Private _sgstVal As String
        Private _igstVal As String
        Private _cesVal As String
        Private _stCesVal As String
        Private _discount As String
        Private _othChrg As String
        Private _rndOffAmt As String
        Private _totInvVal As String
        Private _totInvValFc As String

        ''' <summary>
        ''' A value such as "1500.00" stays exactly that text, and "1,500" or "" is accepted too.
        ''' Any numeric check must happen before setting or after reading.
        ''' </summary>
        Public Property AssVal() As String
            Get
                Return _assVal
            End Get
            Set(ByVal value As String)
                _assVal = value
            End Set
        End Property
        Public Property CgstVal() As String
            Get
                Return _cgstVal
            End Get
            Set(ByVal value As String)
                _cgstVal = value
            End Set
        End Property
        Public Property SgstVal() As String
            Get
                Return _sgstVal
            End Get
            Set(ByVal value As String)
                _sgstVal = value
            End Set
        End Property
        Public Property IgstVal() As String
            Get
                Return _igstVal
            End Get
            Set(ByVal value As String)
                _igstVal = value
            End Set
        End Property
        Public Property CesVal() As String
            Get
                Return _cesVal
            End Get
            Set(ByVal value As String)
                _cesVal = value
            End Set
        End Property
        Public Property StCesVal() As String
            Get
                Return _stCesVal
            End Get
            Set(ByVal value As String)
                _stCesVal = value
            End Set
        End Property
        Public Property Discount() As String
            Get
                Return _discount
            End Get
            Set(ByVal value As String)
                _discount = value
            End Set
        End Property
        Public Property OthChrg() As String
            Get
                Return _othChrg
            End Get
            Set(ByVal value As String)
                _othChrg = value
            End Set
        End Property
        ''' <summary>
        ''' A negative amount such as "-0.40" is stored as text, and the class does not interpret
        ''' the sign.
        ''' </summary>
        Public Property RndOffAmt() As String
            Get
                Return _rndOffAmt
            End Get
            Set(ByVal value As String)
                _rndOffAmt = value
            End Set
        End Property
        Public Property TotInvVal() As String
            Get
                Return _totInvVal
            End Get
            Set(ByVal value As String)
                _totInvVal = value
            End Set
        End Property
        ''' <summary>
        ''' This value is independent of TotInvVal, and setting one leaves the other untouched, so
        ''' both must be assigned when both are needed.
        ''' </summary>
        Public Property TotInvValFc() As String
            Get
                Return _totInvValFc
            End Get
            Set(ByVal value As String)
                _totInvValFc = value
            End Set
        End Property
    End Class

End Namespace
