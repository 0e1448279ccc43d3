' Wraps a Crystal Reports layout embedded as a resource in a typed report class, and pairs it with
' a component that lets a report viewer's cache build instances of that class. DNstandardFormatF5
' exposes each report section and each parameter field as a read-only property that looks the item
' up by position in the loaded report definition, so the order of these properties must match the
' order stored in the .rpt layout. CachedDNstandardFormatF5 creates a fresh DNstandardFormatF5
' whenever the cache asks for one, gives it its own Site, and reports fixed cache settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Namespace ELMEVEX
''' <summary>
''' Loading, data binding and export come from ReportClass; this class adds only the resource names
''' and the positional accessors below.
''' </summary>
Public Class DNstandardFormatF5
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Only the base constructor runs; nothing else is set up at construction, so parameter values
    ''' have to be supplied by the caller afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' The setter discards any value, so the resource name stays fixed at the embedded file name
    ''' whatever a caller assigns.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "DNstandardFormatF5.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The getter is fixed at True and the setter ignores assignments, so callers cannot switch
    ''' this flag.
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
    ''' Namespace-qualified name of the embedded .rpt; if the file is renamed or moved to another
    ''' namespace, this string has to be changed to match the resource's new name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELMEVEX.DNstandardFormatF5.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section accessors index ReportDefinition.Sections by position, 0 to 8 here, and the names do
    ''' not follow that order: ReportHeaderSection2 is index 1 while ReportHeaderSection1 is index
    ''' 2. Adding or reordering sections in the layout shifts which section each property returns.
    ''' The attributes keep these properties out of the property grid and out of designer
    ''' serialization.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' Parameter accessors fetch DataDefinition.ParameterFields by position, 0 through 10 for the
    ''' eleven parameters; if a parameter were inserted before CompanyName in the layout, every
    ''' accessor below would return its neighbour's field.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_AuthorisedSignatory() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_LoginuserName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Contact_Not_Req_DC() As CrystalDecisions.Shared.IParameterField
        Get
            ' Last parameter, index 10; a layout with fewer than eleven parameters gives this
            ' getter an index beyond the collection's range.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
End Class
End Namespace


Namespace ELMEVEX
    
    
    ''' <summary>
    ''' The toolbox image is looked up as report.bmp against the assembly that defines
    ''' ExportOptions.
    ''' </summary>
    <ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
    Public Class CachedDNstandardFormatF5
        Inherits Component
        Implements ICachedReport
        
        ''' <summary>
        ''' Always True with a no-op setter, so the cache is always told that instances of this
        ''' report may be cached.
        ''' </summary>
        Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                Return true
            End Get
            Set
            End Set
        End Property
        
        ''' <summary>
        ''' Fixed at False; assignments are discarded.
        ''' </summary>
        Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                Return false
            End Get
            Set
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the library's default timeout constant; setting the property has no effect.
        ''' </summary>
        Public Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
            End Set
        End Property
        
        ''' <summary>
        ''' Builds a new report object on each call rather than reusing one, so no report instance
        ''' is shared between calls.
        ''' </summary>
        Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
            Dim rpt As DNstandardFormatF5 = New DNstandardFormatF5
            ' Copies this component's Site so the report is sited in the same container as the
            ' component that created it.
            rpt.Site = Me.Site
            Return rpt
        End Function
        
        ''' <summary>
        ''' Returns Nothing for every request; no request-specific key is built here.
        ''' </summary>
        Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
            Dim key As String = Nothing
            Return key
        End Function
    End Class
End Namespace
