' Applies the same cache wrapper pattern to the DipatchA5 report. The cache calls CreateReport for
' a fresh instance, and IsCacheable, ShareDBLogonInfo and CacheTimeOut answer fixed values because
' each setter is empty.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Namespace ELMEVEX
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDipatchA5
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A new report object is made on each call; nothing here reuses an earlier instance.
        Dim report as new DipatchA5
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No custom key is built: the request argument is unused and Nothing is returned.
        Dim key As String = Nothing

        Return key
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Returns True regardless of any value assigned, so this report is offered for caching
            ' on every check.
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
