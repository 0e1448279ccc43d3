' Offers the DeliveryChallanA5WithAmtOthers report to a Crystal Reports cache through
' ICachedReport. CreateReport builds each instance, and the cache settings are answered with
' constants.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Namespace ELMEVEX
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedDeliveryChallanA5WithAmtOthers
    Inherits Component
    Implements ICachedReport

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report as new DeliveryChallanA5WithAmtOthers
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Ignores the request and returns Nothing for every call, so no per-request key is supplied.
    ''' </summary>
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


    ''' <summary>
    ''' Fixed at False, and the empty setter discards assignments, so this wrapper never marks its
    ''' database logon as shareable.
    ''' </summary>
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
            ' The timeout comes from the shared constant, so changing that constant affects every
            ' wrapper that reads it; assigning CacheTimeOut has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

End Class
End Namespace
