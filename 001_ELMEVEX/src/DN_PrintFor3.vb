' Gives code typed access to a Crystal Reports layout embedded in the assembly, plus a component
' that a caching report source uses to obtain instances of it. DN_PrintFor3 names its embedded
' .rpt through the resource-name properties, and its section and parameter properties reach into
' the loaded definition purely by position. CachedDN_PrintFor3 is the factory side: a report
' source asks it whether to cache and for how long, and gets a fresh DN_PrintFor3 from
' CreateReport. Every property setter in both classes discards its value, so these settings are
' fixed in code.
Imports System.ComponentModel
Imports CrystalDecisions.ReportSource

Namespace ELMEVEX
''' <summary>
''' Positions in the Sections and ParameterFields collections are tied to the order stored in the
''' embedded layout. Editing the .rpt to add, remove or reorder sections or parameters means
''' renumbering the matching properties here, because the summary names are only labels.
''' </summary>
Public Class DN_PrintFor3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Adds nothing to the ReportClass constructor; the layout is identified by the resource
    ''' properties below rather than passed in.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Short name of the embedded layout, which has to match the .rpt built into the
            ' assembly; the empty setter means an assignment leaves the name unchanged.
            Return "DN_PrintFor3.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at True; like the resource names, assigning it has no effect.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Full resource name the layout is found by, so it must name the resource exactly as
            ' it is embedded in the assembly; renaming the .rpt without updating this string
            ' leaves the report without its layout.
            Return "ELMEVEX.DN_PrintFor3.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region "Report Sections"

    ''' <summary>
    ''' Section Section1
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each section property reads ReportDefinition on every call and returns whatever
            ' section sits at its index, here the first of the layout.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Section ReportHeaderSection2
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Section ReportHeaderSection5
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Section ReportHeaderSection4
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Section Section2
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Section Section3
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Section DetailSection1
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection1 and DetailSection2 are positions 6 and 7 of the ten sections (0
            ' through 9), so inserting a section earlier in the layout shifts both.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Section DetailSection2
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' Section Section4
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' Section Section5
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 9 is the last of ten sections; a layout with fewer sections would leave this
            ' getter no section to return.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

#End Region

#Region "Report Fields"

    ''' <summary>
    ''' Field CompanyName
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are positional in the same way: CompanyName is ParameterFields(0) and
            ' Address is ParameterFields(4), the fifth of five, so code that sets values through
            ' these properties depends on the layout keeping that order.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    ''' <summary>
    ''' Field Logo
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Logo at index 1 sits between CompanyName and AuthorisedSignatory, so a new parameter
            ' inserted before it moves this and every later index.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    ''' <summary>
    ''' Field AuthorisedSignatory
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_AuthorisedSignatory() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    ''' <summary>
    ''' Field LoginuserName
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_LoginuserName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    ''' <summary>
    ''' Field Address
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            ' Address is index 4 here but index 11 in PI_Print_Fmt3, so one index cannot serve
            ' both reports.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

#End Region

End Class

''' <summary>
''' Summary description for CachedDN_PrintFor3.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDN_PrintFor3
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Adds nothing beyond Component's constructor; no report is built until CreateReport is
    ''' called.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' True lets a caching report source keep the report it builds instead of rebuilding it
            ' on every request.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' False, so database logon details are not shared among cached instances of this
            ' report.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant rather than a span specific to this
            ' report.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    Public Overridable Overloads Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument _
            Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new DN_PrintFor3 is built on every call; keeping it is left to the caller that asked
        ' IsCacheable.
        Dim rpt As DN_PrintFor3 = New DN_PrintFor3
        ' Hands the report this component's site, so a report created by a sited component shares
        ' its container; with no site both are Nothing.
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Nothing is returned whatever the RequestContext holds, so the request argument is never
    ''' read.
    ''' </summary>
    Public Overridable Overloads Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) _
            As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        'The default cache key for ASP.NET page server control is generated by ReportSource
        'The default cache key generated by ReportSource should be good for most cases.
        'If it is not sufficient, Please add code here to generate your own cache key
        Return Nothing
    End Function

End Class
End Namespace
