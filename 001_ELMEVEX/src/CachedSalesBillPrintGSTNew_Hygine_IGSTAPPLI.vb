' Supplies a Crystal Reports cache wrapper for the SalesBillPrintGSTNew_Hygine_IGSTAPPLI report.
' CreateReport builds a fresh report document on each call and gives it this component's Site. The
' cache properties return fixed values and ignore any assignment.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Namespace ELMEVEX
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedSalesBillPrintGSTNew_Hygine_IGSTAPPLI
    Inherits Component
    Implements ICachedReport

#Region " Constructors "

    Public Sub New()
    End Sub

#End Region

#Region " Cache Settings "

    ''' <summary>
    ''' Always returns True, and the setter discards its value, so callers cannot turn caching off
    ''' through this property.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always returns False, and assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always returns CachedReportConstants.DEFAULT_TIMEOUT, and any assigned TimeSpan is ignored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

#End Region

#Region " Methods "

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As SalesBillPrintGSTNew_Hygine_IGSTAPPLI = New SalesBillPrintGSTNew_Hygine_IGSTAPPLI
        ' Copying Site places the new report in the same container as this component.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' The request is never read, so every call returns Nothing whatever the request holds.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class
End Namespace
