' Wraps an embedded Crystal report of bill details per customer in a strongly typed ReportClass,
' and pairs it with a cache-aware factory component. The report class names the embedded .rpt
' resource and reaches its sections and parameter fields by fixed position, so callers can use a
' named property instead of a raw index. The cached class gives the report cache constant policy
' values and builds a new report instance on each CreateReport call.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.Drawing.Printing
Imports System.ComponentModel

Namespace ELMEVEX
    
    ''' <summary>
    ''' Typed view over the embedded report; all its overridable properties act as read-only,
    ''' because their setters ignore assigned values.
    ''' </summary>
    Public Class CustomerWiseBillDetailsPrintCrystalReport
        Inherits ReportClass
        
        ''' <summary>
        ''' Short resource name with no namespace; the setter discards assignments, so the resource
        ''' cannot be redirected at run time.
        ''' </summary>
        Public Overrides Property ResourceName() As String
            Get
                Return "CustomerWiseBillDetailsPrintCrystalReport.rpt"
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' Fixed at true; assigning a value has no effect.
        ''' </summary>
        Public Overrides Property NewGenerator() As Boolean
            Get
                Return true
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' This must equal the namespace-qualified name of the embedded .rpt resource, so renaming
        ''' the file or the ELMEVEX namespace requires changing this string too.
        ''' </summary>
        Public Overrides Property FullResourceName() As String
            Get
                Return "ELMEVEX.CustomerWiseBillDetailsPrintCrystalReport.rpt"
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' Browsable(false) keeps these accessors out of the property grid, and the Hidden
        ''' serialization setting stops the designer from writing them into generated code, since
        ''' they are read from the loaded report rather than stored.
        ''' </summary>
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Sections are found by position, so Section1 is whatever section comes first in
                ' the report definition. Adding, removing or reordering sections in the .rpt
                ' changes which section each property returns, and an index past the last section
                ' fails when the property is read.
                Return Me.ReportDefinition.Sections(0)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(1)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(2)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                Return Me.ReportDefinition.Sections(3)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
            Get
                ' Section5 reads index 4, the last section exposed here; any later sections can
                ' only be reached through ReportDefinition.Sections.
                Return Me.ReportDefinition.Sections(4)
            End Get
        End Property
        
        ''' <summary>
        ''' Parameter properties use an index into DataDefinition.ParameterFields, not the parameter
        ''' name, so each name is right only while the .rpt keeps its parameters in this order.
        ''' </summary>
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
            Get
                ' Index 0 is the first parameter field; if the report's list were reordered to put
                ' Addr1 first, Parameter_CompanyName would then return the Addr1 field.
                Return Me.DataDefinition.ParameterFields(0)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Addr1() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(1)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Total_Amount() As CrystalDecisions.Shared.IParameterField
            Get
                ' Indexes run consecutively from 0, so index 2 is the third parameter field;
                ' inserting a parameter earlier in the report shifts every mapping after it.
                Return Me.DataDefinition.ParameterFields(2)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_TaxAmount() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(3)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Net_Amount() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(4)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Sales_Bill_Date() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(5)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Date_Fillter() As CrystalDecisions.Shared.IParameterField
            Get
                ' The property name only labels index 6 and plays no part in finding the field.
                Return Me.DataDefinition.ParameterFields(6)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Customer_Name() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(7)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Customer_StateId() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(8)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Company_StateCode() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(9)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Addr2() As CrystalDecisions.Shared.IParameterField
            Get
                ' Addr2 is at index 10, after the state fields and apart from Addr1 at index 1, so
                ' the order follows the report's parameter list, not any address grouping.
                Return Me.DataDefinition.ParameterFields(10)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_City() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(11)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_Pincode() As CrystalDecisions.Shared.IParameterField
            Get
                Return Me.DataDefinition.ParameterFields(12)
            End Get
        End Property
        
        <Browsable(false),  _
         DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
        Public ReadOnly Property Parameter_tngst() As CrystalDecisions.Shared.IParameterField
            Get
                ' Index 13 is the highest exposed, so the report needs at least fourteen parameter
                ' fields for every accessor here to succeed.
                Return Me.DataDefinition.ParameterFields(13)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Cache factory for CustomerWiseBillDetailsPrintCrystalReport; the report cache uses its fixed
    ''' policy values and CreateReport to get documents.
    ''' </summary>
    <ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
    Public Class CachedCustomerWiseBillDetailsPrintCrystalReport
        Inherits Component
        Implements ICachedReport
        
        ''' <summary>
        ''' Always true and ignores assignments, so callers cannot turn caching off through this
        ''' property.
        ''' </summary>
        Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                Return true
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' Returns false whatever is assigned, so database logon information is not marked as
        ''' shareable between cached instances of this report.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                Return false
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' The timeout comes from the library default and cannot be changed through the setter.
        ''' </summary>
        Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' A new report object is built on every call, so each cache entry owns its own document
        ''' and parameter values set on one do not carry over to another.
        ''' </summary>
        Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
            Dim rpt As CustomerWiseBillDetailsPrintCrystalReport
            rpt = New CustomerWiseBillDetailsPrintCrystalReport
            ' The report gets the same container services as this component; if the component is
            ' unsited, the report is unsited too.
            rpt.Site = Me.Site
            Return rpt
        End Function
        
        ''' <summary>
        ''' The request argument is never read and the key is always Nothing, so lookups fall back
        ''' to the library's default key.
        ''' </summary>
        Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
            Dim key As String
            key = Nothing
            
            'The key will default to "User ID" + "Report Name" + "Locale ID" if you Return Nothing
            'If you Return a non-null value, this string will be used to do cache lookups
            Return key
        End Function
    End Class
End Namespace
