' Supplies the DeliveryPrintWithAmountUpdated report to the Crystal Reports caching layer through
' ICachedReport. The cache calls CreateReport whenever it needs a report object. It reads the
' other members as fixed settings: the library default timeout, cacheable, no custom key and no
' shared database logon. Each setter discards its value, so a setting can change only by
' overriding its member.
Option Explicit On
Option Strict On
Namespace ELMEVEX
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDeliveryPrintWithAmountUpdated
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new report object is built on every call, and copying Site lets it reach the same
        ' container services as this component.
        Dim rpt As New DeliveryPrintWithAmountUpdated()
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned for every request, and the request argument is never read.
        Dim key As String = Nothing
        Return key
    End Function

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
End Class
End Namespace
