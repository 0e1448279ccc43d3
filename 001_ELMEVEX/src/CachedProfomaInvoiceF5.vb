Option Strict Off
Option Explicit On

Namespace ELMEVEX
'''<summary>
''' Class used to cache created instance of a report and information
''' regarding it's usage
'''</summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedProfomaInvoiceF5
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    '''<summary>
    ''' This Function returns true if this report can be cached, false otherwise
    '''</summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable

        Get
            ' Always reports as cacheable; the empty setter drops any assigned value.
            Return True
        End Get

        Set
            'do nothing
        End Set
    End Property

    '''<summary>
    ''' This Function returns true if this report can be shared across users, false otherwise
    '''</summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo

        Get
            ' Database logon details are never shared between users, and the empty setter ignores
            ' any assignment.
            Return False
        End Get

        Set
            'do nothing
        End Set
    End Property

    '''<summary>
    ''' This Function returns the cache timeout for this report in seconds
    '''</summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout; values assigned here are ignored.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do Nothing
        End Set
    End Property

    '''<summary>
    ''' Create the ReportDocument based on the saved report data
    '''</summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport

        Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' Each call builds a fresh report instance; nothing is reused inside this method.
        rpt = New ELMEVEX.ProfomaInvoiceF5

        ' Hand the new report this component's site so both share one host.
        rpt.Site = Me.Site

        Return rpt

    End Function

    '''<summary>
    ''' Returns a customized string to be used as the cache key.
    '''</summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

        Dim key As String = Nothing

        ' The request is never read, so this always returns Nothing, whatever the request holds.
        Return key

    End Function

End Class
End Namespace
