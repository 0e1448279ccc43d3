' Wraps an embedded Crystal Reports layout as a strongly typed report class, and adds a companion
' component that Crystal's report-source code can use to build and cache instances of it. The
' report class fixes which embedded .rpt resource the engine loads. It exposes the report's
' sections and parameter fields through read-only properties that index straight into the loaded
' ReportDefinition and DataDefinition collections. The cached companion's CreateReport builds a
' fresh report object on each call and passes it the component's Site, while its other members
' return fixed caching settings. Every accessor depends on the order of sections and parameters
' stored in the .rpt file, so that order and these indexes must stay in step.
Imports System.ComponentModel

Namespace ELMEVEX
''' <summary>
''' Inheriting ReportClass means the base class finds and loads the layout through the resource-name
''' properties below; this class adds no loading logic of its own.
''' </summary>
Public Class barcodeSalesBillPrintGSTNew_PELLELIANew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Only the base constructor runs here, so anything the report needs, such as parameter values,
    ''' must be set by the caller after construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The setter discards whatever is assigned, so the resource name stays fixed at this value no
    ''' matter what a caller or designer writes to it.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Must match the file name of the embedded report exactly, or the base class cannot
            ' find the layout.
            Return "barcodeSalesBillPrintGSTNew_PELLELIANew.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property
    ''' <summary>
    ''' Always returns True, and writes are ignored, so callers cannot change the value the base
    ''' ReportClass sees except by overriding the property.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property
    ''' <summary>
    ''' Writes are discarded here as in ResourceName; the two names differ only by the namespace
    ''' prefix, so a change to one must be matched in the other.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' This is the namespace-qualified name of the embedded report. If the report file or
            ' the ELMEVEX namespace is renamed, this string must be changed to match.
            Return "ELMEVEX.barcodeSalesBillPrintGSTNew_PELLELIANew.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section1
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each section accessor returns the section at a fixed position in
            ' ReportDefinition.Sections instead of looking it up by name. Inserting, deleting or
            ' reordering sections in the .rpt therefore moves every later property onto a
            ' different section without any error from this code.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    ''' <summary>
    ''' Section2
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The accessors use indexes 0 through 18 in the order they are declared, nineteen
            ' sections in all. Each getter assumes the loaded report has at least that many
            ' sections.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    ''' <summary>
    ''' PageHeaderSection4
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Property names do not follow index order: PageHeaderSection4 sits at index 2 and
            ' PageHeaderSection1 at index 5. Code that needs a particular band should be checked
            ' against the layout rather than inferred from the number in the name.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    ''' <summary>
    ''' PageHeaderSection3
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    ''' <summary>
    ''' PageHeaderSection2
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    ''' <summary>
    ''' PageHeaderSection1
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    ''' <summary>
    ''' Section3
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 comes after all four page-header accessors, so the plain SectionN names are
            ' also out of sequence with their indexes.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    ''' <summary>
    ''' DetailSection2
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    ''' <summary>
    ''' DetailSection1
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection1 is at index 8, after DetailSection2 at index 7, the same reversal
            ' seen in the header names.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    ''' <summary>
    ''' Section4
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection2
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The footer accessors begin here at index 10 and run to 18. Their name numbers go 2,
            ' 4, 3, 5, 6, 7, 8, 10, 1, so only the index shows a footer's position.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection4
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection3
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection5
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection6
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection7
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection8
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection10
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageFooterSection10 is at index 17, and no PageFooterSection9 accessor exists; the
            ' numbers in the footer names are not positions.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
    ''' <summary>
    ''' PageFooterSection1
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the last section accessor, at index 18.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
    ''' <summary>
    ''' Browsable(False) keeps these properties out of the Visual Studio Properties window.
    ''' DesignerSerializationVisibility.Hidden stops the designer from writing them into serialized
    ''' code, so they are reached only from code at runtime.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter accessors index DataDefinition.ParameterFields by position, covering
            ' indexes 0 through 37. Callers work with the returned IParameterField, and the index
            ' must match the parameter's position in the .rpt, whatever its name there.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
        Get
            ' TC1 through TC4 sit at positions 0 to 3, one less than their suffixes. The later
            ' numbered groups do not follow that pattern.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            ' For example, Parameter_RsInWords is position 4, the fifth parameter. If a parameter
            ' were inserted ahead of it in the report, this property would return the inserted one
            ' instead.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' The parameter's name exists only in the property name. Nothing here checks that
            ' ParameterFields(5) is the field the report calls CompanyName.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DueDat() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Label1 through Label4 take positions 9 to 12, and Value1 through Value4 take 13 to
            ' 16. Label n and Value n are therefore four positions apart, a spacing that holds
            ' only while the report keeps this order.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nontaxableamt() As CrystalDecisions.Shared.IParameterField
        Get
            ' nontaxableamt at 17 and taxableamt at 18 are adjacent. Swapping them in the report
            ' would silently swap which value each property reaches.
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taxableamt() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_Logo at position 19 and Parameter_Logo1 at position 31 are separate
            ' fields; the suffix is not an index.
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_pono() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Podate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Depart() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(24)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PayRef() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(25)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PrintCopy() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(26)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BanLogo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(27)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Prefix() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(28)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BannerImg() As CrystalDecisions.Shared.IParameterField
        Get
            ' BanLogo at 27 and BannerImg at 29 are distinct positions, with Prefix at 28 between
            ' them.
            Return Me.DataDefinition.ParameterFields(29)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_QRCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(30)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(31)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(32)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Dateandtimereq() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(33)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(34)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ISEWAY() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(35)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PI_No_Required() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(36)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CustomerDtlForMultiRecords() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the last parameter accessor, at position 37, making thirty-eight in all. A
            ' parameter added at the end of the report needs a new accessor with index 38 to be
            ' reached this way.
            Return Me.DataDefinition.ParameterFields(37)
        End Get
    End Property
End Class

End Namespace

Namespace ELMEVEX

''' <summary>
''' ToolboxBitmap loads the report.bmp resource from the assembly that holds ExportOptions, so the
''' component's toolbox icon comes from the Crystal library.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedbarcodeSalesBillPrintGSTNew_PELLELIANew : Inherits Component : Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Only the Component base constructor runs. The component keeps no fields, and every answer it
    ''' gives comes from the fixed property values below.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Tells the report source that reports from this component may be cached. Writes are ignored,
    ''' so caching can be switched off only by overriding this Overridable property.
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
    ''' False means database logon information is not shared between cached reports. Writes are
    ''' ignored here too.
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
    ''' Returns the library's default timeout constant and ignores writes, so a different cache
    ''' lifetime needs an override of this property.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Builds a brand-new report on every call, so each caller gets its own instance, with its own
    ''' parameter values, rather than a shared one.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As barcodeSalesBillPrintGSTNew_PELLELIANew
        rpt = New barcodeSalesBillPrintGSTNew_PELLELIANew
        ' Copies this component's Site so the new report sits in the same container or design
        ' surface as the component. When the component is not sited, Site is Nothing and the
        ' report is left unsited as well.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Receives the request context but never reads it, so the result is the same for every
    ''' request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' Returns Nothing for every request, so this component never supplies a customized cache
        ' key.
        Return key
    End Function

End Class
End Namespace
