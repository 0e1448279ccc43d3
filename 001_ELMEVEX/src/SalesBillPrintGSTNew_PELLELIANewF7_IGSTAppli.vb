' Exposes an embedded Crystal Reports layout as a strongly typed ReportClass, and adds a component
' that hands out new instances of it to a report cache. The report class names its .rpt resource
' and maps its sections and parameter fields to properties by position. Callers can then fill
' parameters and change sections without looking them up by string. The cached component
' implements ICachedReport, returns fixed cache settings and builds a new report in CreateReport,
' passing on its own Site. No property here stores state; each one reads through to
' ReportDefinition or DataDefinition, so every index must match the order inside the .rpt.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System


Namespace ELMEVEX
''' <summary>
''' Typed wrapper over the embedded report. ReportClass uses the resource name overrides below to
''' load the .rpt from this assembly, and every other member only forwards to a collection of the
''' loaded definition.
''' </summary>
Public Class SalesBillPrintGSTNew_PELLELIANewF7_IGSTAppli
    Inherits ReportClass
	
    ''' <summary>
    ''' The setter ignores assignments, so the resource name always stays this file name and other
    ''' code cannot point the class at a different layout by setting it.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "SalesBillPrintGSTNew_PELLELIANewF7_IGSTAppli.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Returns a constant True and ignores assignments. ReportClass reads this flag from the
    ''' override, so it cannot be switched at run time.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified name of the embedded resource. It must equal the manifest name of the
    ''' .rpt in the compiled assembly, so renaming the namespace or moving the file without updating
    ''' this string stops the report from loading.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELMEVEX.SalesBillPrintGSTNew_PELLELIANewF7_IGSTAppli.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Both attributes keep this accessor out of the property grid and out of designer-generated
    ''' code, so a form hosting the report never serializes section objects. Each section accessor
    ''' returns the entry at a fixed index in ReportDefinition.Sections, which follows the section
    ''' order stored in the .rpt.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
	
    ''' <summary>
    ''' Names do not follow indices here: ReportHeaderSection3 is index 1 while ReportHeaderSection1
    ''' is index 2. Choose an accessor by its index, not by the number in its name.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
	
    ''' <summary>
    ''' The detail sections sit at indices 5 and 6. Their content repeats once per record, not once
    ''' per page or report.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
	
    ''' <summary>
    ''' Index 8 is the report footer. The page footers that follow take indices 9 through 18.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
	
    ''' <summary>
    ''' The numbering of page footer names is out of order: PageFooterSection4 is index 10 and
    ''' PageFooterSection3 is index 11.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection4() As Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection3() As Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection5() As Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection6() As Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection7() As Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection8() As Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection9() As Section
        Get
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
	
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection10() As Section
        Get
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
	
    ''' <summary>
    ''' PageFooterSection1 has the highest section index used here, 18, after PageFooterSection10.
    ''' If sections are added, deleted or reordered in the designer, these indices shift and later
    ''' accessors return the wrong section until this class is regenerated.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
	
    ''' <summary>
    ''' Parameter accessors map DataDefinition.ParameterFields by position, from index 0 here to 35
    ''' for Parameter_GPAY_NO, 36 accessors in all. The position must match the parameter order
    ''' saved in the .rpt, or a value meant for one field lands in another.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC1() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC2() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC3() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC4() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
	
    ''' <summary>
    ''' Like every parameter accessor, this returns the field definition, not a value. A caller
    ''' still sets its current value, or calls SetParameterValue by name, before the report is
    ''' viewed or exported.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DueDat() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
	
    ''' <summary>
    ''' Index 8 among the parameters, unrelated to section index 8. The two collections are numbered
    ''' separately.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label1() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label2() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label3() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label4() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
	
    ''' <summary>
    ''' Label1 to Label4 take indices 9 to 12 and Value1 to Value4 take 13 to 16. So the matching
    ''' pair Label2 and Value2 sits at 10 and 14, four positions apart.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value1() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value2() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value3() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value4() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property
	
    ''' <summary>
    ''' Indices 17 and 18 hold the two amount fields next to each other. Swapping them in the
    ''' designer would swap what these two accessors return.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nontaxableamt() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taxableamt() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property
	
    ''' <summary>
    ''' Parameter_Logo is index 19 and Parameter_Logo1 is index 30. They are separate fields, and
    ''' reading one never returns the other.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Billtype() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_pono() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Podate() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Depart() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(24)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PayRef() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(25)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PrintCopy() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(26)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BanLogo() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(27)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Prefix() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(28)
        End Get
    End Property
	
    ''' <summary>
    ''' From here on the attribute is written as DesignerSerializationVisibility instead of
    ''' DesignerSerializationVisibilityAttribute. Visual Basic resolves both to the same attribute
    ''' type, so the effect is unchanged.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BannerImg() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(29)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo1() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(30)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Dateandtimereq() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(31)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Rateformat() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(32)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Otherreq() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(33)
        End Get
    End Property
	
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ISEWAY() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(34)
        End Get
    End Property
	
    ''' <summary>
    ''' Highest parameter index, 35. A parameter added after this one in the designer needs a new
    ''' accessor at index 36, or it can only be reached by name.
    ''' </summary>
    <Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_GPAY_NO() As IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(35)
        End Get
    End Property
End Class

''' <summary>
''' The toolbox icon comes from the report.bmp resource in the assembly that holds ExportOptions.
''' That gives this component a report icon on a designer surface.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.[Shared].ExportOptions), "report.bmp")> _
Public Class CachedSalesBillPrintGSTNew_PELLELIANewF7_IGSTAppli
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' A parameterless constructor lets a designer or cache host create the component directly. No
    ''' report object exists until CreateReport is called.
    ''' </summary>
    Public Sub New()
    End Sub
	
    ''' <summary>
    ''' A fixed True lets a report cache keep instances made by CreateReport. Assignments are
    ''' ignored, as with the other settings in this class.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            ' Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Returns a fixed False, so the component tells the cache not to share database logon
    ''' information. The ignored setter keeps that answer from being changed.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            ' Do nothing
        End Set
    End Property
	
    ''' <summary>
    ''' Uses the library's default timeout constant instead of a value of its own. Because the
    ''' setter is ignored, a host cannot lengthen or shorten it for this component.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' Do nothing
        End Set
    End Property

	''' <summary>
	''' Builds a new report object on every call instead of reusing one. Each caller therefore
	''' starts with its own parameter values and section settings.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As New SalesBillPrintGSTNew_PELLELIANewF7_IGSTAppli()
		' Passing on the component's Site gives the report the same container services as this
		' component. When the component is not sited, Site is Nothing and the report stays unsited
		' too.
		report.Site = Site
		Return report
	End Function

	''' <summary>
	''' Returns Nothing for every request and never reads the request argument. This component
	''' supplies no custom key and leaves key selection to the calling cache code.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
End Namespace
