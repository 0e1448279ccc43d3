' Supplies the report caching interface with a factory for the
' SalesBillPrintGSTNew_PELLELIANew_WitEinv report and fixed cache settings. Each property getter
' returns a constant and each setter ignores its value, so assignments never change behaviour.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Namespace ELMEVEX

''' <summary>
''' Component wrapper that lets the report engine cache and reuse
''' SalesBillPrintGSTNew_PELLELIANew_WitEinv.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSalesBillPrintGSTNew_PELLELIANew_WitEinv
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Always cacheable; assigning False has no effect.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Logon info is never shared, whatever is assigned.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the shared constant; a value set here is discarded.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New SalesBillPrintGSTNew_PELLELIANew_WitEinv()
        ' Gives the new report this component's site, so both share one container context.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing for every request, so no customized cache key is supplied.
        Dim key As String = Nothing
        Return key
    End Function

End Class

End Namespace
