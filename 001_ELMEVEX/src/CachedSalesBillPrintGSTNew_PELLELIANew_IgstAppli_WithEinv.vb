' Exposes the SalesBillPrintGSTNew_PELLELIANew_IgstAppli_WithEinv report to Crystal Reports as a
' cached report source. Every property returns a fixed value and ignores assignments, and
' CreateReport builds a new report instance on each call.
Namespace ELMEVEX
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> Public Class CachedSalesBillPrintGSTNew_PELLELIANew_IgstAppli_WithEinv
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The setter discards its value, so caching stays enabled whatever a caller assigns.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' Fixed at False and cannot be changed through the setter.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As SalesBillPrintGSTNew_PELLELIANew_IgstAppli_WithEinv = New SalesBillPrintGSTNew_PELLELIANew_IgstAppli_WithEinv
        ' Handing over this component's Site places the new report in the same container as its
        ' wrapper.
        report.Site = Me.Site
        Return report
    End Function
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' A Nothing key means no customized cache key is supplied for any request.
        Dim key As String = Nothing
        Return key
    End Function
End Class
End Namespace
