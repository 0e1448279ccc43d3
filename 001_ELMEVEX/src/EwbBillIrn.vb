' Two plain property bags hold transport details: EwbBillIrn pairs an Irn value with transporter,
' mode, distance, document and vehicle fields, and EwbDtls carries the same transport fields
' without the Irn. Each property stores and returns its own backing field with no checks, so
' values can be set in any order. The classes share no state and do not call each other. The only
' difference in behaviour is how Distance is held.
Namespace ELMEVEX
Public Class EwbBillIrn
    ''' <summary>
    ''' These backing fields start as Nothing, so a property that was never set reads back as
    ''' Nothing.
    ''' </summary>
    Private _irn, _transId, _transName, _transMode, _vehNo, _vehType, _transDocNo, _transDocDt As String
    ''' <summary>
    ''' Although the property is typed String, this field is an Integer, so every Distance read and
    ''' write goes through a numeric conversion.
    ''' </summary>
    Private _distance As Integer
    Public Property Irn() As String
        Set(ByVal value As String)
            _irn = value
        End Set
        Get
            Return _irn
        End Get
    End Property

    Public Property TransId() As String
        Set(ByVal value As String)
            _transId = value
        End Set
        Get
            Return _transId
        End Get
    End Property
    Public Property TransName() As String
        Set(ByVal value As String)
            _transName = value
        End Set
        Get
            Return _transName
        End Get
    End Property
    Public Property TransMode() As String
        Set(ByVal value As String)
            _transMode = value
        End Set
        Get
            Return _transMode
        End Get
    End Property
    ''' <summary>
    ''' The setter converts the text to Integer and the getter converts it back: "120" is stored as
    ''' 120 and reads as "120". Nothing becomes 0 and reads as "0". Text that is not a number raises
    ''' a conversion error at assignment.
    ''' </summary>
    Public Property Distance() As String
        Set(ByVal value As String)
            _distance = value
        End Set
        Get
            Return _distance
        End Get
    End Property
    Public Property TransDocNo() As String
        Set(ByVal value As String)
            _transDocNo = value
        End Set
        Get
            Return _transDocNo
        End Get
    End Property
    Public Property VehNo() As String
        Set(ByVal value As String)
            _vehNo = value
        End Set
        Get
            Return _vehNo
        End Get
    End Property
    Public Property TransDocDt() As String
        Set(ByVal value As String)
            _transDocDt = value
        End Set
        Get
            Return _transDocDt
        End Get
    End Property
    Public Property VehType() As String
        Set(ByVal value As String)
            _vehType = value
        End Set
        Get
            Return _vehType
        End Get
    End Property
End Class

''' <summary>
''' Unlike EwbBillIrn, this class has no Irn property and holds every field, Distance included, as a
''' String.
''' </summary>
Public Class EwbDtls
    Private _transId, _transName, _transMode, _distance, _transDocNo, _transDocDt, _vehNo, _vehType As String

    Public Property TransId() As String
        Set(ByVal value As String)
            _transId = value
        End Set
        Get
            Return _transId
        End Get
    End Property
    Public Property TransName() As String
        Set(ByVal value As String)
            _transName = value
        End Set
        Get
            Return _transName
        End Get
    End Property
    Public Property TransMode() As String
        Set(ByVal value As String)
            _transMode = value
        End Set
        Get
            Return _transMode
        End Get
    End Property
    ''' <summary>
    ''' Distance is kept as the exact text assigned, with no numeric conversion, so non-numeric
    ''' values are accepted and Nothing stays Nothing.
    ''' </summary>
    Public Property Distance() As String
        Set(ByVal value As String)
            _distance = value
        End Set
        Get
            Return _distance
        End Get
    End Property
    Public Property TransDocNo() As String
        Set(ByVal value As String)
            _transDocNo = value
        End Set
        Get
            Return _transDocNo
        End Get
    End Property
    Public Property VehNo() As String
        Set(ByVal value As String)
            _vehNo = value
        End Set
        Get
            Return _vehNo
        End Get
    End Property
    Public Property TransDocDt() As String
        Set(ByVal value As String)
            _transDocDt = value
        End Set
        Get
            Return _transDocDt
        End Get
    End Property
    Public Property VehType() As String
        Set(ByVal value As String)
            _vehType = value
        End Set
        Get
            Return _vehType
        End Get
    End Property
End Class

End Namespace
