' Holds one ledger account's details (identity, contact, address, registration, tax and balance
' data) entirely as strings. Each property reads or writes only its own private field, with no
' validation, trimming or conversion, so the object carries whatever text a caller assigns and any
' checking or parsing happens in the code that uses it. No property depends on another, so they
' may be set and read in any order.
Namespace ELMEVEX
Public Class LedgerMaster

    ''' <summary>
    ''' Like every backing field here, this starts as Nothing, so reading Ledger on a new object
    ''' returns Nothing until a value is assigned.
    ''' </summary>
    Private ledgers As String
    ''' <summary>
    ''' Properties declared without an access modifier are Public in Visual Basic, so any caller can
    ''' read or overwrite this and each property below.
    ''' </summary>
    Property Ledger() As String
        Get
            Return ledgers
        End Get
        Set(ByVal value As String)
            ledgers = value
        End Set
    End Property
    Private ledgerCodes As String
    Property LedgerCode() As String
        Get
            Return ledgerCodes
        End Get
        Set(ByVal value As String)
            ledgerCodes = value
        End Set
    End Property
    Private ctPersons As String
    Property ContactPerson() As String
        Get
            Return ctPersons
        End Get
        Set(ByVal value As String)
            ctPersons = value
        End Set
    End Property
    Private addr1s As String
    Property Addr1() As String
        Get
            Return addr1s
        End Get
        Set(ByVal value As String)
            addr1s = value
        End Set
    End Property
    Private addr2s As String
    Property Addr2() As String
        Get
            Return addr2s
        End Get
        Set(ByVal value As String)
            addr2s = value
        End Set
    End Property
    Private states As String
    Property State() As String
        Get
            Return states
        End Get
        Set(ByVal value As String)
            states = value
        End Set
    End Property
    Private citys As String
    Property City() As String
        Get
            Return citys
        End Get
        Set(ByVal value As String)
            citys = value
        End Set
    End Property
    Private countrys As String
    Property Country() As String
        Get
            Return countrys
        End Get
        Set(ByVal value As String)
            countrys = value
        End Set
    End Property
    ''' <summary>
    ''' Keeping the pin code as text preserves leading zeros that a numeric type would drop, so
    ''' "012345" stays six characters.
    ''' </summary>
    Private pincodes As String
    Property PinCode() As String
        Get
            Return pincodes
        End Get
        Set(ByVal value As String)
            pincodes = value
        End Set
    End Property
    Private registernos As String
    Property RegisterNo() As String
        Get
            Return registernos
        End Get
        Set(ByVal value As String)
            registernos = value
        End Set
    End Property
    Private licensenos As String
    Property LicenseNo() As String
        Get
            Return licensenos
        End Get
        Set(ByVal value As String)
            licensenos = value
        End Set
    End Property
    ''' <summary>
    ''' Kept apart from LicenseNo; assigning either one leaves the other unchanged.
    ''' </summary>
    Private Main_licensenos As String
    Property Main_licenseNo() As String
        Get
            Return Main_licensenos
        End Get
        Set(ByVal value As String)
            Main_licensenos = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as text, so signs, spaces and dashes in a number such as "+91 22 1234" are kept
    ''' exactly as given.
    ''' </summary>
    Private telephones As String
    Property Telephone() As String
        Get
            Return telephones
        End Get
        Set(ByVal value As String)
            telephones = value
        End Set
    End Property
    Private faxs As String
    Property Fax() As String
        Get
            Return faxs
        End Get
        Set(ByVal value As String)
            faxs = value
        End Set
    End Property
    Private mobiles As String
    Property Mobile() As String
        Get
            Return mobiles
        End Get
        Set(ByVal value As String)
            mobiles = value
        End Set
    End Property
    Private emailids As String
    Property EmailId() As String
        Get
            Return emailids
        End Get
        Set(ByVal value As String)
            emailids = value
        End Set
    End Property
    ''' <summary>
    ''' The accounts and purchase addresses are independent of EmailId; none falls back to another
    ''' when left unset.
    ''' </summary>
    Private accountsmailids As String
    Property AccountsMailId() As String
        Get
            Return accountsmailids
        End Get
        Set(ByVal value As String)
            accountsmailids = value
        End Set
    End Property
    Private purchasemailids As String
    Property PurchaseMailId() As String
        Get
            Return purchasemailids
        End Get
        Set(ByVal value As String)
            purchasemailids = value
        End Set
    End Property
    ''' <summary>
    ''' The balance stays text, so "1500.50" is not converted and a non-numeric value is accepted;
    ''' callers must parse it before doing arithmetic.
    ''' </summary>
    Private openingBals As String
    Property OpeningBal() As String
        Get
            Return openingBals
        End Get
        Set(ByVal value As String)
            openingBals = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here ties this type to OpeningBal, so either can be set without the other and no
    ''' allowed values are enforced.
    ''' </summary>
    Private openBalTypes As String
    Property OpenBalType() As String
        Get
            Return openBalTypes
        End Get
        Set(ByVal value As String)
            openBalTypes = value
        End Set
    End Property
    ''' <summary>
    ''' The GST number is stored as entered, with no format or length check.
    ''' </summary>
    Private gstnos As String
    Property GSTNo() As String
        Get
            Return gstnos
        End Get
        Set(ByVal value As String)
            gstnos = value
        End Set
    End Property
    ''' <summary>
    ''' This is an ordinary field that nothing fills automatically; the caller must assign the user
    ''' name.
    ''' </summary>
    Private currentusers As String
    Property CurrentUser() As String
        Get
            Return currentusers
        End Get
        Set(ByVal value As String)
            currentusers = value
        End Set
    End Property
    ''' <summary>
    ''' The credit limit is also text, and no comparison against the opening balance or any other
    ''' amount happens in this class.
    ''' </summary>
    Private creditLImits As String
    Property CreditLimit() As String
        Get
            Return creditLImits
        End Get
        Set(ByVal value As String)
            creditLImits = value
        End Set
    End Property
End Class
End Namespace
