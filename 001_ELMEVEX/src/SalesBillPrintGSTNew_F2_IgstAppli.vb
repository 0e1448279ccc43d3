' Wraps an embedded Crystal Reports definition as a typed report class and pairs it with a
' cacheable component that builds instances of it. The report class tells the Crystal engine which
' embedded resource to load, then exposes the loaded layout's sections and parameter fields
' through read-only properties. Each property reads a fixed position, so the order of sections and
' parameters in the .rpt file must match these indexes. The cached component implements
' ICachedReport so Crystal's caching can ask it for new report instances and for its caching
' settings.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource


Namespace ELMEVEX
''' <summary>
''' CrystalDecisions.CrystalReports.Engine.ReportClass
''' </summary>
Public Class SalesBillPrintGSTNew_F2_IgstAppli
	Inherits ReportClass

    ''' <summary>
    ''' The constructor does nothing itself; loading happens in ReportClass, which uses the resource
    ''' names below to find the embedded .rpt.
    ''' </summary>
    Public Sub New()
    End Sub

	''' <summary>
	''' The setter ignores assignments, so this name stays fixed whatever a caller or designer sets.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
            ' Short resource name of the embedded layout; renaming the .rpt file without changing
            ' this string and FullResourceName leaves the engine unable to find it.
            Return "SalesBillPrintGSTNew_F2_IgstAppli.rpt"
		End Get
		Set(ByVal value As String)
			' Do nothing
		End Set
	End Property

	''' <summary>
	''' The getter always returns True and the setter discards its value, so the setting cannot be
	''' turned off from outside.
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
	''' As with the other overrides, the setter is empty, so the value below cannot be replaced at
	''' run time.
	''' </summary>
	Public Overrides Property FullResourceName() As String
		Get
            ' Namespace-qualified resource name; the prefix must match the resource name the build
            ' gives the embedded .rpt, or loading fails.
            Return "ELMEVEX.SalesBillPrintGSTNew_F2_IgstAppli.rpt"
		End Get
		Set(ByVal value As String)
			' do nothing
		End Set
	End Property

	''' <summary>
	''' Browsable(False) hides the property from the designer's property grid, and Hidden
	''' serialization stops the designer from writing it into generated code; every accessor below
	''' carries the same pair.
	''' </summary>
	<Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Sections are looked up by position, not by name: Section1 is index 0, the first
			' section. The last accessor reads index 18, so the layout must have at least 19
			' sections, or reading that property throws an out-of-range error.
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property

	''' <summary>
	''' The names do not follow the index order, for example ReportHeaderSection3 is index 1 and
	''' ReportHeaderSection1 is index 2, so go by the index when matching a property to the layout.
	''' </summary>
	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(1)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(2)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(3)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(4)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' If a section is added, removed or moved in the .rpt, these fixed indexes shift and
			' properties such as DetailSection1 silently return a different section.
			Return Me.ReportDefinition.Sections(5)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(6)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(7)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' The footer properties run 5, 6, 9, 8, 1, 4, 3, 2, 7 against indexes 8 to 16, so the
			' number in a name says nothing about where the section sits.
			Return Me.ReportDefinition.Sections(8)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(9)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(10)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(11)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(12)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(13)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(14)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(15)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property ReportFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(16)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(17)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Index 18 is the highest section index used here; PageFooterSection1 therefore
			' depends on the layout having a nineteenth section.
			Return Me.ReportDefinition.Sections(18)
		End Get
	End Property

	''' <summary>
	''' Parameter fields are also read by position from DataDefinition.ParameterFields, starting at
	''' 0 here and running to 32 in the last accessor, 33 in all.
	''' </summary>
	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
		Get
			' Code that sets parameter values through these properties reaches whatever parameter
			' sits at that position, so the .rpt's parameter order must stay in step with this
			' list.
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
		Get
			' Index 4 follows the four TC parameters at indexes 0 to 3; inserting a parameter
			' before it in the layout would make this property return the wrong one.
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(6)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_DueDat() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(7)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(8)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(9)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(10)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(11)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(12)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(13)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(14)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(15)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(16)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_nontaxableamt() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(17)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_taxableamt() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(18)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
		Get
			' Logo and Logo1 are separate parameters at indexes 19 and 30; each property gives
			' access only to the parameter at its own index.
			Return Me.DataDefinition.ParameterFields(19)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(20)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(21)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_pono() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(22)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Podate() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(23)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Depart() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(24)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_PayRef() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(25)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_PrintCopy() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(26)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_BanLogo() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(27)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Prefix() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(28)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_BannerImg() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(29)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(30)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Dateandtimereq() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(31)
		End Get
	End Property

	<Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
		Get
			' Last parameter accessor, at index 32; a layout with fewer than 33 parameters makes
			' this property throw when it is read.
			Return Me.DataDefinition.ParameterFields(32)
		End Get
	End Property


End Class

''' <summary>
''' The ToolboxBitmap attribute takes the toolbox icon from the "report.bmp" resource next to the
''' ExportOptions type, so the component shows a report icon in the designer toolbox.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSalesBillPrintGSTNew_F2_IgstAppli
	Inherits Component
	Implements ICachedReport

    ''' <summary>
    ''' No state is held; every setting below is a fixed getter, and CreateReport builds a fresh
    ''' report on each call.
    ''' </summary>
    Public Sub New()
    End Sub

	''' <summary>
	''' Always reports the report as cacheable, and the empty setter ignores any attempt to change
	''' that.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property

	''' <summary>
	''' Returns False, so database logon information is not shared between cached instances; the
	''' setter ignores assignments.
	''' </summary>
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set(ByVal Value As Boolean)
		End Set
	End Property

	''' <summary>
	''' The timeout comes from the library's default constant and cannot be overridden, because the
	''' setter discards its value.
	''' </summary>
	Public Overridable Property CacheTimeOut() As TimeSpan  Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set(ByVal Value As TimeSpan)
		End Set
	End Property

	''' <summary>
	''' Called by the caching layer when it needs a report; each call returns a new
	''' SalesBillPrintGSTNew_F2_IgstAppli, which loads its layout through the resource names above.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument  Implements ICachedReport.CreateReport
        Dim report As New SalesBillPrintGSTNew_F2_IgstAppli()
		' The new report takes this component's Site, so it belongs to the same design-time
		' container as the component that made it.
		report.Site = Me.Site
		Return report
	End Function

	''' <summary>
	''' The request argument is not used; the key is the same for every request.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext)  As String Implements ICachedReport.GetCustomizedCacheKey
		' The key stays Nothing, so no custom cache key is supplied for any request.
		Dim key As String = Nothing
		Return key
	End Function

End Class
End Namespace
