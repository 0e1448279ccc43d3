' Wraps the Q_Print_Fmt4_with_ProductImg report as a component whose fixed settings mark it
' cacheable, unshared for database logon, timed out by the default constant and keyed by the
' default cache key, while CreateReport builds each new report.
Imports System.ComponentModel

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Namespace ELMEVEX
'''<summary>
'''Summary description for Q_Print_Fmt4_with_ProductImg.
'''</summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedQ_Print_Fmt4_with_ProductImg
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The setter discards its value, so this always reads True unless a subclass overrides it.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False; assignments are ignored.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the shared constant, and setting it has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As Q_Print_Fmt4_with_ProductImg = New Q_Print_Fmt4_with_ProductImg()
        ' Gives the new report the same Site as this component.
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default cache key is produced internally
        ' By returning null or empty string, the default cache key will be used
        Dim key As String = Nothing
        ' The key is still Nothing here, so the default cache key is used for every request.
        Return key
    End Function
End Class

End Namespace
