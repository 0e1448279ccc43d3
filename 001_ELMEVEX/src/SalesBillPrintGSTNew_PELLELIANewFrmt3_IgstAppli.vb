' Wraps a Crystal Reports layout embedded in the assembly as a typed report, and adds a companion
' component that hands out fresh instances of it to a report cache. The first class inherits
' ReportClass and names the embedded .rpt resource. It exposes each report section and each
' parameter field as a read-only property. Every property looks up its item by ordinal position,
' so each one is correct only while the order inside the .rpt matches these indexes. The second
' class implements ICachedReport with fixed answers, and its CreateReport builds a new instance of
' the first class on every call.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Namespace ELMEVEX
''' <summary>
''' The layout and fields are not built in code. The base ReportClass finds the report through the
''' resource names below, and the section and parameter properties read from that loaded definition.
''' </summary>
Public Class SalesBillPrintGSTNew_PELLELIANewFrmt3_IgstAppli
    Inherits ReportClass
	
    ''' <summary>
    ''' The constructor adds nothing to the base constructor. All report-specific behaviour comes
    ''' from the overridden resource-name properties.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
	
	''' <summary>
	''' The setter discards every assignment, so the short resource name is fixed at this value.
	''' Renaming the .rpt file means editing this string and FullResourceName together.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
			Return "SalesBillPrintGSTNew_PELLELIANewFrmt3_IgstAppli.rpt"
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' Writes are ignored, so every instance reports True no matter what a caller assigns.
	''' </summary>
	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	''' <summary>
	''' This is the namespace-qualified manifest name: the root namespace followed by the file name.
	''' It must match the name under which the .rpt is embedded in this assembly, or the report
	''' definition will not be found. As with the other overrides, the setter discards writes.
	''' </summary>
	Public  Overrides Property FullResourceName() As String
		Get
			Return "ELMEVEX.SalesBillPrintGSTNew_PELLELIANewFrmt3_IgstAppli.rpt"
		End Get
		Set
			'do nothing
		End Set
	End Property
	
	''' <summary>
	''' The two attributes keep this property out of the designer's property grid and stop the
	''' designer from writing it into generated form code. Sections(0) is simply the first section
	''' in the .rpt's own order.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property
	
	''' <summary>
	''' The names do not follow the index order. ReportHeaderSection3 maps to position 1, while
	''' ReportHeaderSection1 maps to position 2. Only the index decides which section is returned,
	''' so never reorder by name.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(1)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(2)
		End Get
	End Property
	
	''' <summary>
	''' Section2 and Section3 take positions 3 and 4. They sit between the report headers and the
	''' two detail sections.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(3)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(4)
		End Get
	End Property
	
	''' <summary>
	''' DetailSection1 and DetailSection2 are positions 5 and 6. Inserting a section earlier in the
	''' .rpt would shift both, and these getters would then silently return the wrong sections.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(5)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(6)
		End Get
	End Property
	
	''' <summary>
	''' Section4 at position 7 separates the detail sections from the footer block that begins at
	''' position 8.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(7)
		End Get
	End Property
	
	''' <summary>
	''' ReportFooterSection5 sits at position 8, ahead of all the page-footer sections. The number
	''' in its name has no link to its position.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(8)
		End Get
	End Property
	
	''' <summary>
	''' The page footers fill positions 9 through 16, but their name suffixes run 2, 4, 3, 7, 8, 9,
	''' 10, 1. For example, PageFooterSection1 is the last one, at position 16. Treat the index as
	''' authoritative when changing suppression or formatting in code.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(9)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(10)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(11)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(12)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(13)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(14)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(15)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(16)
		End Get
	End Property
	
	''' <summary>
	''' The parameter accessors read DataDefinition.ParameterFields by position, from 0 for this one
	''' up to 32 for Parameter_Rateformat, so there are 33 parameters in all. Callers get an
	''' IParameterField and supply values through it. A parameter added or removed earlier in the
	''' .rpt shifts every later index.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property
	
	''' <summary>
	''' TC3 and TC4 complete a run of four consecutive TC parameters at positions 0 to 3.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property
	
	''' <summary>
	''' Parameter_RsInWords is position 4, directly after the four TC parameters and before
	''' CompanyName at 5.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(6)
		End Get
	End Property
	
	''' <summary>
	''' The name DueDat is spelled as it stands in the code. Its property name and index 7 must
	''' match the .rpt parameter order, not any spelling convention.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_DueDat() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(7)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(8)
		End Get
	End Property
	
	''' <summary>
	''' Label1 to Label4 take positions 9 to 12. Each Label n sits exactly four positions before
	''' Value n. For example, Label2 is at 10 and Value2 at 14, so editing one set of indexes
	''' without the other breaks the pairing.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(9)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(10)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(11)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(12)
		End Get
	End Property
	
	''' <summary>
	''' Value1 to Value4 take positions 13 to 16, mirroring the Label block above it.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(13)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(14)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(15)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(16)
		End Get
	End Property
	
	''' <summary>
	''' nontaxableamt is position 17 and taxableamt is 18. The lower-case names are used exactly as
	''' written here.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_nontaxableamt() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(17)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_taxableamt() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(18)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
		Get
			' Logo is position 19. Logo1 (30), BanLogo (27) and BannerImg (29) are separate
			' parameters at their own positions, not aliases of this one.
			Return Me.DataDefinition.ParameterFields(19)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(20)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(21)
		End Get
	End Property
	
	''' <summary>
	''' pono and Podate are adjacent, at positions 22 and 23. Depart (24) and PayRef (25) follow
	''' them.
	''' </summary>
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_pono() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(22)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Podate() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(23)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Depart() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(24)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_PayRef() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(25)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_PrintCopy() As CrystalDecisions.Shared.IParameterField
		Get
			' PrintCopy is position 26 and is read the same way as the others. This class applies
			' no value or default to it.
			Return Me.DataDefinition.ParameterFields(26)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_BanLogo() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(27)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Prefix() As CrystalDecisions.Shared.IParameterField
		Get
			' Prefix at position 28 sits between BanLogo (27) and BannerImg (29).
			Return Me.DataDefinition.ParameterFields(28)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_BannerImg() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(29)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(30)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Dateandtimereq() As CrystalDecisions.Shared.IParameterField
		Get
			' Dateandtimereq is position 31, the second-to-last parameter.
			Return Me.DataDefinition.ParameterFields(31)
		End Get
	End Property
	
	<Browsable(false),  _
	 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
	Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
		Get
			' Rateformat is the last index, 32. A parameter appended to the .rpt would need a new
			' property at 33. One inserted earlier would need every later index here renumbered.
			Return Me.DataDefinition.ParameterFields(32)
		End Get
	End Property
End Class

''' <summary>
''' The ToolboxBitmap attribute takes the toolbox icon from the resource "report.bmp" in the
''' assembly that defines ExportOptions. The class is a Component that implements ICachedReport, so
''' a cache can ask it for report instances and caching settings.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedSalesBillPrintGSTNew_PELLELIANewFrmt3_IgstAppli
    Inherits Component
    Implements ICachedReport
	
    ''' <summary>
    ''' Like the report class, this constructor does no work of its own. All behaviour lives in the
    ''' ICachedReport members below.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
	
    ''' <summary>
    ''' This always returns True, and the setter ignores writes. Every instance therefore declares
    ''' itself cacheable, no matter what a caller assigns.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return true
		End Get
		Set
			'Do nothing
		End Set
    End Property
	
    ''' <summary>
    ''' This always returns False, and assignments are discarded. The answer given to the cache
    ''' never changes at run time.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
			'Do nothing
		End Set
    End Property
	
    ''' <summary>
    ''' The timeout is the library's CachedReportConstants.DEFAULT_TIMEOUT constant. Because the
    ''' setter does nothing, a caller cannot shorten or lengthen it on this instance.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
			'Do nothing
		End Set
    End Property
	
	''' <summary>
	''' Each call builds a separate report object, so nothing is shared between calls through this
	''' method. The component's Site is copied onto the new report, so the report is attached to the
	''' same site as the component that created it.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As SalesBillPrintGSTNew_PELLELIANewFrmt3_IgstAppli = New SalesBillPrintGSTNew_PELLELIANewFrmt3_IgstAppli
		report.Site = Me.Site
		Return report
	End Function
	
	''' <summary>
	''' The request argument is never read, and Nothing is returned for every request. No
	''' per-request key is supplied by this class.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing
		Return key
	End Function
End Class
End Namespace
