' Wraps the DNstandardFormat report as a designer component that a Crystal Reports cache can hold.
' CreateReport builds the report on demand, and the properties report fixed cache settings. Every
' setter is empty, so assigning these properties never changes the values they return.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Namespace ELMEVEX
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDNstandardFormat
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Returns a new report on each call and gives it this component's Site, so a sited wrapper's
    ''' container is visible to the report; Site is Nothing when the component is not sited.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report as new DNstandardFormat
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property


    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property


    'The CacheTimeOut Property determines how long a report should stay in the cache.
    '
    '<summary>
    'The duration of time the CachedReport object stays in the Cache.
    '</summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

End Class
End Namespace
