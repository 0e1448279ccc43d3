' Wraps an embedded Crystal Reports layout in a typed ReportClass and adds two ICachedReport
' components that produce report documents for a caching host. The report class fixes its resource
' names and forces the new generator. It maps each section and parameter field to a fixed position
' in the loaded definition, so callers set values through named properties instead of raw indexes.
' Each cached component builds a fresh report on every CreateReport call and hands it its own
' Site. It reports fixed caching settings: cacheable, no shared logon info, the library default
' timeout and a Nothing custom key. None of the settable properties in this file keeps an assigned
' value.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Namespace ELMEVEX

''' <summary>
''' Report type bound to the DebitNote.rpt layout; every section and parameter accessor below is a
''' positional lookup into that layout's loaded definition.
''' </summary>
Public Class DebitNote
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' The setter discards its argument, so the report always resolves this same resource
            ' name.
            Return "DebitNote.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing, name is fixed
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always True; the empty setter means no caller can switch the generator mode.
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing, you can't turn off the new generator
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' This namespace-qualified string has to equal the manifest name of the embedded
            ' layout; moving the .rpt to another namespace or renaming it without updating this
            ' value leaves the report unable to find its layout.
            Return "ELMEVEX.DebitNote.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing, name is fixed
        End Set
    End Property


    ''' <summary>
    ''' Section accessors are purely positional, Sections(0) through Sections(8) in stored order,
    ''' and the names do not follow that order (ReportHeaderSection3 is index 1, DetailSection3 is
    ''' index 4). Inserting or deleting a section in the layout shifts every later index, so these
    ''' properties must change with it. Browsable(False) and the Hidden serialization setting keep
    ''' them out of the property grid and out of designer-written code.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Two footer-named sections sit side by side at indexes 6 and 7; pick one by its
            ' property, not by the digit in its name.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


    ''' <summary>
    ''' Parameter accessors map to ParameterFields by position, 0 through 5 here. The order belongs
    ''' to this layout: TaxAmt is index 3 and RsInWords index 5, while PI_Print_Fmt2 puts RsInWords
    ''' at 3 and TaxAmt at 8, so indexes cannot be shared between report classes.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TaxAmt() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 5 is the last accessor; a parameter added to the layout at index 6 has no
            ' named property until one is written.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

End Class

        ''' <summary>
        ''' Component that lets a host obtain DebitNote instances through ICachedReport; the
        ''' ToolboxBitmap attribute takes the report.bmp icon from the assembly of
        ''' CrystalDecisions.Shared.ExportOptions for the toolbox entry.
        ''' </summary>
        <ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
        Public class CachedDebitNote
            Inherits Component
            Implements ICachedReport

        ''' <summary>
        ''' Constructor
        ''' </summary>
        Public sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Creates an instance of the report
        ''' </summary>
        Public Overridable Overloads Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
            ' A new DebitNote is built on every call, so parameter values set by one caller are
            ' not seen by another through this method; copying Site gives the report the same
            ' container as this component.
            Dim rpt As DebitNote = New DebitNote()
            rpt.Site = Me.Site
            Return rpt
        End Function

        ''' <summary>
        ''' implements the caching key
        ''' </summary>
        ''' <param name="request">Not used</param>
        ''' <returns>nothing</returns>
        Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
            ' Nothing is returned as the custom key; the request argument is never read, so every
            ' request gets the same result.
            Dim key As String = nothing

            Return key
        End Function

        ''' <summary>
        ''' if true, report will be cached in the middle tier software
        ''' </summary>
        Public Overridable Overloads Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                ' Hard-wired to True; assigning False has no effect, so caching can only be turned
                ' off by changing this getter.
                Return true
            End Get
            Set(ByVal Value As Boolean)
        'Do nothing
            End Set
        End Property

        ''' <summary>
        ''' if true, database login infos will be shared with all the subreports
        ''' </summary>
        Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                ' Fixed at False whatever is assigned.
                Return false
            End Get
            Set
        'Do nothing
            End Set
        End Property

        ''' <summary>
        ''' cache expiration options
        ''' </summary>
        Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                ' The timeout is the library constant; the setter discards any other TimeSpan.
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
        'Do nothing
            End Set
        End Property
    End Class

''' <summary>
''' Same factory pattern for CreditNotePrintNew: each CreateReport call returns a new
''' CreditNotePrintNew carrying this component's Site, and the caching settings are the same fixed
''' values as in CachedDebitNote.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCreditNotePrintNew
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Creates an instance of the report
    ''' </summary>
    Public Overridable Overloads Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CreditNotePrintNew = New CreditNotePrintNew()
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' implements the caching key
    ''' </summary>
    ''' <param name="request">Not used</param>
    ''' <returns>nothing</returns>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        ' Always Nothing, whatever request is passed in.
        Return key
    End Function

    ''' <summary>
    ''' if true, report will be cached in the middle tier software
    ''' </summary>
    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' if true, database login infos will be shared with all the subreports
    ''' </summary>
    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' cache expiration options
    ''' </summary>
    Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

End Namespace
