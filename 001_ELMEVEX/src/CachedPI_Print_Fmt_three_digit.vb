' Exposes the PI_Print_Fmt_three_digit report to Crystal Reports as a cached report source that
' can sit on a designer surface. Cacheability, logon sharing and timeout are fixed by their
' getters, and every setter discards its value. CreateReport builds a new report object on each
' call, and GetCustomizedCacheKey returns Nothing, so no custom key is supplied.
Option Strict On
Option Explicit On

Imports System.ComponentModel

Namespace ELMEVEX
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedPI_Print_Fmt_three_digit
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Because the setter is empty, assignments have no effect and this always reads true.
    ''' </summary>
    <Browsable(false)>  _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    <Browsable(false)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Always false, whatever a caller assigns.
            Return false
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    <Browsable(false)>  _
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Always the library's default timeout, since the setter ignores the assigned span.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As System.TimeSpan)
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As PI_Print_Fmt_three_digit = New PI_Print_Fmt_three_digit()
        ' The new report takes this component's Site, so it shares the same hosting container.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.[Shared].RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

End Class
End Namespace
