Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace ELMEVEX
Public Class Quo_Print_Fmt3
	Inherits ReportClass

	Public Sub New()
		MyBase.New
	End Sub

	#Region "Default Attribute Definitions for Quo_Print_Fmt3"
		Public Overrides Property ResourceName() As String
			Get
				Return "Quo_Print_Fmt3.rpt"
			End Get
			Set
				' do nothing
			End Set
		End Property

		Public Overrides Property NewGenerator() As Boolean
			Get
				Return True
			End Get
			Set
				' do nothing
			End Set
		End Property

		Public Overrides Property FullResourceName() As String
			Get
				Return "ELMEVEX.Quo_Print_Fmt3.rpt"
			End Get
			Set
				' do nothing
			End Set
		End Property
	#End Region

	#Region "Section Attribute Definitions for Quo_Print_Fmt3"
		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Section1() As Section
			Get
				Return Me.ReportDefinition.Sections(0)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property ReportHeaderSection4() As Section
			Get
				Return Me.ReportDefinition.Sections(1)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property ReportHeaderSection1() As Section
			Get
				Return Me.ReportDefinition.Sections(2)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property ReportHeaderSection5() As Section
			Get
				Return Me.ReportDefinition.Sections(3)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property ReportHeaderSection2() As Section
			Get
				Return Me.ReportDefinition.Sections(4)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Section2() As Section
			Get
				Return Me.ReportDefinition.Sections(5)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Section3() As Section
			Get
				Return Me.ReportDefinition.Sections(6)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property DetailSection2() As Section
			Get
				Return Me.ReportDefinition.Sections(7)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Section4() As Section
			Get
				Return Me.ReportDefinition.Sections(8)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property ReportFooterSection5() As Section
			Get
				Return Me.ReportDefinition.Sections(9)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Section5() As Section
			Get
				Return Me.ReportDefinition.Sections(10)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property PageFooterSection3() As Section
			Get
				Return Me.ReportDefinition.Sections(11)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property PageFooterSection4() As Section
			Get
				Return Me.ReportDefinition.Sections(12)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property PageFooterSection2() As Section
			Get
				Return Me.ReportDefinition.Sections(13)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property PageFooterSection5() As Section
			Get
				Return Me.ReportDefinition.Sections(14)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property PageFooterSection1() As Section
			Get
				Return Me.ReportDefinition.Sections(15)
			End Get
		End Property
	#End Region

	#Region "Parameter Fields for Quo_Print_Fmt3"
		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_CompanyName() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(0)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Logo() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(1)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_CurrCode() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(2)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_RsInWords() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(3)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_TC1() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(4)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_TC2() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(5)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_TC3() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(6)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_TC4() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(7)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_TaxAmt() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(8)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Signature() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(9)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_QuotationHeader() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(10)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Address() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(11)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Value1() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(12)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Label1() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(13)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Value2() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(14)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Label2() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(15)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Value3() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(16)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Label3() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(17)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Value4() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(18)
			End Get
		End Property

		<Browsable(false), _
		 DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
		Public ReadOnly Property Parameter_Label4() As IParameterField
			Get
				Return Me.DataDefinition.ParameterFields(19)
			End Get
		End Property
	#End Region

End Class


'''<summary>
''' This is a CachedReport component, which can be used with the CrystalReportSource component
''' 
''' To use this component, perform the following steps
''' 1. drop the component into a Windows form or user control
''' 2. if you do not set the ReportDocument, you can set two properties, ReportResourceName and ReportResourceAssembly
'''  to indicate which report to be retrieved
''' 3. optionally turn off caching, or set CacheTimeOut
''' 4. set CrystalReportSource.Report property to this component, not the ReportDocument inside of it
''' 5. do not dispose this component, as the CrystalReportSource component will do this
'''</summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedQuo_Print_Fmt3
	Inherits Component
	Implements ICachedReport

	Public Sub New()
		MyBase.New
	End Sub

	#Region "Public Properties"

		Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
			Get
				Return True
			End Get
			Set
				' do nothing
			End Set
		End Property

		Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
			Get
				Return False
			End Get
			Set
				' do nothing
			End Set
		End Property

		Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
			Get
				Return CachedReportConstants.DEFAULT_TIMEOUT
			End Get
			Set
				' do nothing
			End Set
		End Property
	#End Region

	#Region "Public Methods"
		Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
			Dim rpt As Quo_Print_Fmt3 = New Quo_Print_Fmt3
			rpt.Site = Me.Site
			Return rpt
		End Function

		Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
			Dim key As String = Nothing
			Return key
		End Function
	#End Region

End Class
End Namespace
