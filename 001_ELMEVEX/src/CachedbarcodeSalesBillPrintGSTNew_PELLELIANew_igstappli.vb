' Gives the report cache a factory for one sales-bill report class. The caching layer reads the
' three fixed policy properties, gets a lookup key from GetCustomizedCacheKey, and calls
' CreateReport whenever it needs a fresh document. Nothing is stored between calls, and every
' property returns a constant and ignores assignments.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.Drawing.Printing
Imports System.ComponentModel

Namespace ELMEVEX
    
    <ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
    Public Class CachedbarcodeSalesBillPrintGSTNew_PELLELIANew_igstappli
        Inherits Component
        Implements ICachedReport
        
        ''' <summary>
        ''' The setter throws the value away, so caching cannot be switched off at run time; the
        ''' getter always reports true.
        ''' </summary>
        Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                Return true
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                Return false
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
                'Do nothing
            End Set
        End Property
        
        ''' <summary>
        ''' Each call builds a new report instance instead of reusing one, so cached documents never
        ''' share one report object.
        ''' </summary>
        Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
            Dim rpt As barcodeSalesBillPrintGSTNew_PELLELIANew_igstappli
            rpt = New barcodeSalesBillPrintGSTNew_PELLELIANew_igstappli
            ' The new report gets the same container services as this component; an unsited
            ' component hands on Nothing.
            rpt.Site = Me.Site
            Return rpt
        End Function
        
        Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
            Dim key As String
            key = Nothing
            
            'The key will default to "User ID" + "Report Name" + "Locale ID" if you Return Nothing
            'If you Return a non-null value, this string will be used to do cache lookups
            Return key
        End Function
    End Class
End Namespace
