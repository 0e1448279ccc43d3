' Supplies instances of the SalesBillPrintGSTNew_PELLELIA_Ask report to the Crystal Reports
' caching services, which call CreateReport to build a fresh document and GetCustomizedCacheKey to
' key it. The cacheable flag, logon sharing and timeout are fixed values, because their setters
' discard anything assigned.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Namespace ELMEVEX
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSalesBillPrintGSTNew_PELLELIA_Ask
    Inherits Component
    Implements ICachedReport

	Public Sub New()

	End Sub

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


	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property

	Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
		Dim reportDoc As ReportDocument
		reportDoc = New SalesBillPrintGSTNew_PELLELIA_Ask()
		' Giving the report this component's Site lets it resolve services from the same
		' container; when the component has not been sited, Site is Nothing.
		reportDoc.Site = MyBase.Site

		Return reportDoc
	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		Dim key As String

		' The following is the default cache key 
		key = Nothing

		Return key
	End Function

End Class
End Namespace
