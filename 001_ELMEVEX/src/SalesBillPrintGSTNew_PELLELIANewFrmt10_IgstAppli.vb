' Exposes an embedded Crystal Reports layout as a strongly typed ReportClass, plus a component
' that hands out fresh instances of it to a report cache. The report class finds its layout
' through fixed resource names. It then gives named access to fifteen sections and thirty-five
' parameter fields purely by position, so every accessor depends on the .rpt keeping its current
' section and parameter order. The cached wrapper implements ICachedReport so that a cache or
' viewer can build the report on demand through CreateReport.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms


Namespace ELMEVEX
''' <summary>
''' Holds no fields of its own; all state lives in the ReportDocument base, which loads the layout
''' named by the resource properties below and supplies the ReportDefinition and DataDefinition that
''' the positional accessors read.
''' </summary>
Public Class SalesBillPrintGSTNew_PELLELIANewFrmt10_IgstAppli
  Inherits ReportClass

  ''' <summary>
  ''' Only chains to the base constructor; which layout is used comes from the overridden resource
  ''' properties, not from anything passed in here.
  ''' </summary>
  Public Sub New()
    MyBase.New
  End Sub

  ''' <summary>
  ''' Short name of the embedded .rpt; the setter discards any value, so assignments from a designer
  ''' or caller are silently ignored rather than failing and the report keeps the same layout.
  ''' </summary>
  Public Overrides Property ResourceName() As String
    Get
      Return "SalesBillPrintGSTNew_PELLELIANewFrmt10_IgstAppli.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing.  Don't allow this to be changed.
    End Set
  End Property

  ''' <summary>
  ''' Fixed at True with writes discarded; the value is read by the ReportClass base, not by any
  ''' code in this file.
  ''' </summary>
  Public Overrides Property NewGenerator() As Boolean
    Get
      Return True
    End Get
    Set(ByVal value As Boolean)
      ' Do nothing.  Don't allow this to be changed.
    End Set
  End Property

  ''' <summary>
  ''' Namespace-qualified form of the short name above, "ELMEVEX." plus the file name; the two must
  ''' stay in step, and renaming the namespace or the embedded file breaks the match used to locate
  ''' the layout.
  ''' </summary>
  Public Overrides Property FullResourceName() As String
    Get
      Return "ELMEVEX.SalesBillPrintGSTNew_PELLELIANewFrmt10_IgstAppli.rpt"
    End Get
    Set(ByVal value As String)
      ' Do nothing.  Don't allow this to be changed.
    End Set
  End Property

  ''' <summary>
  ''' Each section accessor maps a name to a fixed index in ReportDefinition.Sections;
  ''' Browsable(False) keeps it out of the property grid and the Hidden setting stops the designer
  ''' from serializing it. Section1 is index 0, the first section of the layout.
  ''' </summary>
  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(0)
    End Get
  End Property

  ''' <summary>
  ''' Index 1 despite the "3" in its name; the numbers in these section names do not follow layout
  ''' order, so when editing go by the index, not the suffix.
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
      ' ReportHeaderSection1 sits at index 2, after ReportHeaderSection3 at index 1, so the two
      ' report header sections come in reverse numeric order.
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
      ' DetailSection1 and DetailSection2 are indexes 5 and 6; adding or removing a section before
      ' them in the .rpt shifts every later index, and these properties would then hand back a
      ' different section without any change here.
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
      ' ReportFooterSection5 is index 8, ahead of the page footer sections at 9 through 14.
      Return Me.ReportDefinition.Sections(8)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' The six page footer accessors run from index 9 to 14 while their name suffixes go 2, 4, 6,
      ' 9, 10, 1, so PageFooterSection1 is in fact the last section of all.
      Return Me.ReportDefinition.Sections(9)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(10)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(11)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(12)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      Return Me.ReportDefinition.Sections(13)
    End Get
  End Property

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
    Get
      ' Index 14 is the highest section index used, so the layout is expected to define at least
      ' fifteen sections.
      Return Me.ReportDefinition.Sections(14)
    End Get
  End Property

  '  Parameter TC1

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
    Get
      ' Parameter accessors return an IParameterField by position in
      ' DataDefinition.ParameterFields, starting with TC1 at 0; the parameter name appears only in
      ' the comment and property name, so the match between name and field rests entirely on the
      ' .rpt parameter order.
      Return Me.DataDefinition.ParameterFields(0)
    End Get
  End Property

  '  Parameter TC2

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(1)
    End Get
  End Property

  '  Parameter TC3

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(2)
    End Get
  End Property

  '  Parameter TC4

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(3)
    End Get
  End Property

  '  Parameter RsInWords

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
    Get
      ' RsInWords is index 4, so TC1 to TC4 fill indexes 0 to 3 just before it.
      Return Me.DataDefinition.ParameterFields(4)
    End Get
  End Property

  '  Parameter CompanyName

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(5)
    End Get
  End Property

  '  Parameter Signature

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(6)
    End Get
  End Property

  '  Parameter DueDat

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_DueDat() As CrystalDecisions.Shared.IParameterField
    Get
      ' Index 7; the lookup never uses the name DueDat, so renaming the parameter in the layout
      ' changes nothing here, while reordering does.
      Return Me.DataDefinition.ParameterFields(7)
    End Get
  End Property

  '  Parameter CurrCode

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(8)
    End Get
  End Property

  '  Parameter Label1

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
    Get
      ' Label1 to Label4 occupy indexes 9 to 12 and Value1 to Value4 follow at 13 to 16, so Label
      ' n and Value n are four positions apart, e.g. Label3 at 11 and Value3 at 15.
      Return Me.DataDefinition.ParameterFields(9)
    End Get
  End Property

  '  Parameter Label2

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(10)
    End Get
  End Property

  '  Parameter Label3

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(11)
    End Get
  End Property

  '  Parameter Label4

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(12)
    End Get
  End Property

  '  Parameter Value1

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(13)
    End Get
  End Property

  '  Parameter Value2

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(14)
    End Get
  End Property

  '  Parameter Value3

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(15)
    End Get
  End Property

  '  Parameter Value4

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(16)
    End Get
  End Property

  '  Parameter nontaxableamt

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_nontaxableamt() As CrystalDecisions.Shared.IParameterField
    Get
      ' nontaxableamt at 17 and taxableamt at 18 are adjacent; swapping their order in the layout
      ' would silently swap what these two properties return.
      Return Me.DataDefinition.ParameterFields(17)
    End Get
  End Property

  '  Parameter taxableamt

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_taxableamt() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(18)
    End Get
  End Property

  '  Parameter Logo

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
    Get
      ' Logo is index 19, separate from BanLogo at 27, BannerImg at 29 and Logo1 at 30; each is
      ' its own parameter field and nothing here links them.
      Return Me.DataDefinition.ParameterFields(19)
    End Get
  End Property

  '  Parameter Address

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(20)
    End Get
  End Property

  '  Parameter Billtype

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
    Get
      ' Billtype is index 21, read through the same positional lookup as the rest.
      Return Me.DataDefinition.ParameterFields(21)
    End Get
  End Property

  '  Parameter pono

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_pono() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(22)
    End Get
  End Property

  '  Parameter Podate

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Podate() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(23)
    End Get
  End Property

  '  Parameter Depart

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Depart() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(24)
    End Get
  End Property

  '  Parameter PayRef

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_PayRef() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(25)
    End Get
  End Property

  '  Parameter PrintCopy

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_PrintCopy() As CrystalDecisions.Shared.IParameterField
    Get
      ' PrintCopy at index 26 sits between PayRef at 25 and BanLogo at 27.
      Return Me.DataDefinition.ParameterFields(26)
    End Get
  End Property

  '  Parameter BanLogo

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_BanLogo() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(27)
    End Get
  End Property

  '  Parameter Prefix

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Prefix() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(28)
    End Get
  End Property

  '  Parameter BannerImg

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_BannerImg() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(29)
    End Get
  End Property

  '  Parameter Logo1

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(30)
    End Get
  End Property

  '  Parameter Dateandtimereq

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Dateandtimereq() As CrystalDecisions.Shared.IParameterField
    Get
      ' Dateandtimereq, Rateformat and Otherreq are indexes 31, 32 and 33 in that order.
      Return Me.DataDefinition.ParameterFields(31)
    End Get
  End Property

  '  Parameter Rateformat

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(32)
    End Get
  End Property

  '  Parameter Otherreq

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
    Get
      Return Me.DataDefinition.ParameterFields(33)
    End Get
  End Property

  '  Parameter ISEWAY

  <Browsable(False), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Parameter_ISEWAY() As CrystalDecisions.Shared.IParameterField
    Get
      ' ISEWAY is index 34, the last, making thirty-five parameter fields in all; a parameter
      ' inserted anywhere but the end of the layout's list would shift this one along with every
      ' other field after it.
      Return Me.DataDefinition.ParameterFields(34)
    End Get
  End Property

End Class

''' <summary>
''' A Component implementing ICachedReport whose settings are fixed and whose CreateReport produces
''' the report instance; ToolboxBitmap takes its designer icon from the "report.bmp" resource next
''' to ExportOptions.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSalesBillPrintGSTNew_PELLELIANewFrmt10_IgstAppli
  Inherits System.ComponentModel.Component
  Implements ICachedReport

  Public Sub New()
    MyBase.New
  End Sub

  <Browsable(False)> _
  Public Overridable Overloads Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      ' Always True and the setter is empty, so the report is offered as cacheable whatever a
      ' caller assigns.
      Return True
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  <Browsable(False)> _
  Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      ' Always False with writes ignored, so instances are not flagged to share database logon
      ' information.
      Return False
    End Get
    Set(ByVal Value As Boolean)
    End Set
  End Property

  <Browsable(False)> _
  Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      ' Returns the library's default timeout constant; the empty setter means no other timeout
      ' can be set through this property.
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As TimeSpan)
    End Set
  End Property

  ''' <summary>
  ''' Builds a new report on every call rather than reusing one, so a cache that calls it twice gets
  ''' two separate instances; copying Site gives the report the same site as this component, which
  ''' is Nothing when the component is not sited.
  ''' </summary>
  Public Overridable Overloads Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    Dim rpt As SalesBillPrintGSTNew_PELLELIANewFrmt10_IgstAppli
    rpt = New SalesBillPrintGSTNew_PELLELIANewFrmt10_IgstAppli
    rpt.Site = Site
    Return rpt
  End Function

  Public Overridable Overloads Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    ' Returns Nothing, so no custom cache key is supplied and the request context is ignored; how
    ' entries are keyed in that case is left to the calling cache.
    Dim key As String = Nothing
    Return key
  End Function

End Class

End Namespace
