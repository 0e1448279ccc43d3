Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Namespace ELMEVEX
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedSalesOrdercrystal_withamt
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub
#Region "ICachedReport Members"

    Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property


    Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New SalesOrdercrystal_withamt()
        rpt.Site = Site
        Return rpt
    End Function


    ' The GetCustomizedCacheKey method enables you to specify the key in the System.Web.Caching.Cache 
    ' used to uniquely identify a particular report instance. You can use such a key to customize your 
    '   report caching. For example, if your report used a DiscountAmt parameter and you only wanted to 
    '   cache the report for certain DiscountAmt parameter values that are frequently reused. 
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
