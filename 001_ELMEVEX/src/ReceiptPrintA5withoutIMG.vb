' Wraps an embedded Crystal Reports layout as a strongly typed report and pairs it with a
' cacheable component that produces it. ReceiptPrintA5withoutIMG fixes the resource names the
' engine uses to find the .rpt layout. It exposes thirteen sections and four parameter fields
' through accessors that index the loaded definition by position. CachedReceiptPrintA5withoutIMG
' implements ICachedReport, so a report source can ask it for cache settings and, through
' CreateReport, for a fresh ReceiptPrintA5withoutIMG carrying the component's Site. None of the
' overridden settings can be changed, because every setter discards its value.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Namespace ELMEVEX
''' <summary>
''' Every accessor below reads the layout by position, so the indices hold only while the sections
''' and parameter fields in the .rpt keep their current order. Adding, removing or reordering them
''' in the layout changes which object each property returns.
''' </summary>
Public Class ReceiptPrintA5withoutIMG
    Inherits ReportClass

    ''' <summary>
    ''' Nothing is initialised here; the layout is located through ResourceName and
    ''' FullResourceName.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' Bare file name of the embedded layout; assignments are ignored, so the report always
            ' resolves to this one file.
            Return "ReceiptPrintA5withoutIMG.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Fixed at True and not settable, so callers cannot switch it off.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Both the ELMEVEX prefix and the file name must match the embedded resource exactly,
            ' or the layout cannot be found.
            Return "ELMEVEX.ReceiptPrintA5withoutIMG.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Property names do not follow index order. This one returns index 0, while
    ''' ReportHeaderSection1 returns index 2, so pick sections by index, not by the number in the
    ''' name.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' DetailSection2 sits at index 9, before DetailSection1 at index 10.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.[Engine].[Section]
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    ''' <summary>
    ''' Parameter accessors return fields by position in ParameterFields. RsInWords, Logo, Currency
    ''' and Address map to indices 0 to 3 in that order.
    ''' </summary>
    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_Logo() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_Currency() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property Parameter_Address() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

End Class

''' <summary>
''' Component that hands out ReceiptPrintA5withoutIMG instances through ICachedReport, with every
''' cache setting fixed by its getter.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedReceiptPrintA5withoutIMG
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always reports the document as cacheable.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing 
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Returns False, so the report source is told not to share database logon information.
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing 
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant rather than a per-report value.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing 
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call builds a new report object, so parameter values set on one returned report do
        ' not carry into the next.
        Dim rpt As ReceiptPrintA5withoutIMG = New ReceiptPrintA5withoutIMG
        ' Copying Site keeps the report in the same container as this component; an unsited
        ' component leaves the report's Site as Nothing.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' No customized key is produced: the function returns Nothing for every request.
        Dim key As String = Nothing

        Return key
    End Function
End Class

End Namespace
