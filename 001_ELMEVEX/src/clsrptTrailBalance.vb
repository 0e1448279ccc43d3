Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


Namespace ELMEVEX
''' <summary>
''' A typed wrapper over TrailBalance.rpt that exposes its five sections and six parameters.
''' </summary>
Public Class TrailBalance
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' The setters discard the value, so the resource names always stay fixed.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "TrailBalance.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property


    Public Overrides Property FullResourceName() As String
        Get
            ' This must match the name under which TrailBalance.rpt is embedded, namespace prefix
            ' included. Renaming the namespace or the .rpt file breaks loading.
            Return "ELMEVEX.TrailBalance.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region "Report Sections"
    ''' <summary>
    ''' Sections are looked up by position, 0 to 4. Reordering sections in the .rpt changes what
    ''' each property returns.
    ''' </summary>
    <Browsable(False)> _
         <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
         Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
         <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
         Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
         <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
         Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


#End Region

    ''' <summary>
    ''' Parameters are taken by position, 0 to 5, not by name. Each property name is right only
    ''' while the report keeps that parameter order.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_VoucherDateFrom() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_VoucherDateTo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_HCompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public ReadOnly Property Parameter_HCompanyAddrs() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TRNo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

End Class

''' <summary>
''' This supplies new TrailBalance instances to a report source that supports caching.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedTrailBalance
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub
#Region "ICachedReport Members"

    ''' <summary>
    ''' This returns True, but caching also needs a key, so with no key from GetCustomizedCacheKey
    ''' every view builds a new report.
    ''' </summary>
    Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Each report keeps its own database logon rather than sharing one.
    ''' </summary>
    Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' The setter ignores the value, so the timeout is always the library default.
    ''' </summary>
    Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property


    Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New TrailBalance()
        ' The component's site is passed on, so the report joins the same container.
        rpt.Site = Site
        Return rpt
    End Function


    ' The GetCustomizedCacheKey method enables you to specify the key in the System.Web.Caching.Cache 
    ' used to uniquely identify a particular report instance. You can use such a key to customize your 
    '   report caching. For example, if your report used a CompanyName parameter and you only wanted to 
    '   cache the report for certain CompanyName parameter values that are frequently reused. 
    '   Although the overridden method returns Nothing, by default, if Nothing is returned, report caching 
    ' is disabled and the report is run every time it is viewed. If a default report instance needs to be generated 
    '   by the CreateReport method, by default the instance is cached under the GetCustomizedCacheKey method. 
    ' If you have a standard report instance you want to show on your Web page, then you should return the
    '   key for caching this instance based on the 
    ' request context when possible. If you would like to allow caching of the report instance, then use:
    ' Return Key  [*DO NOT* Use CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_KEY]

    Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' if no key is being returned, the report will *not* be cached

        Return key
    End Function
#End Region
End Class

End Namespace
