' Binds the embedded PI_Print_Fmt2.rpt layout to a typed ReportClass and adds an ICachedReport
' component that produces it for a caching host. The report class fixes its resource names and
' generator mode. It then exposes sixteen sections and twenty parameter fields as named
' properties, each a positional lookup into the loaded definition. The parameters are eight single
' entries (CompanyName, Logo, CurrCode, RsInWords, TaxAmt, Signature, QuotationHeader, Address),
' four TC entries and four interleaved Value/Label pairs. The cached component builds a new report
' per request, passes on its Site and reports fixed settings that ignore assignment.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Namespace ELMEVEX

''' <summary>
''' All accessors below depend on the layout's section and parameter order staying exactly as it is;
''' any reordering in the .rpt must be mirrored here, or the properties return the wrong entries.
''' </summary>
Public Class PI_Print_Fmt2
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' Constant name; the empty setter drops any assignment.
            return "PI_Print_Fmt2.rpt"
        End Get
        Set
            ' Do nothing, name is fixed
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always True regardless of assignment.
            Return true
        End Get
        Set
            ' do nothing, you can't turn off the new generator
        End Set
    End Property

    ''' <summary>
    ''' Loading uses this namespace-qualified name, so it must equal the manifest name of the
    ''' embedded .rpt. Renaming the file or the ELMEVEX namespace without changing this string
    ''' leaves the layout unfound.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELMEVEX.PI_Print_Fmt2.rpt"
        End Get
        Set
            ' Do nothing, name is fixed
        End Set
    End Property


    ''' <summary>
    ''' Sixteen positional section accessors, Sections(0) to Sections(15). Names are not in index
    ''' order: ReportHeaderSection1, 5, 2 and 3 occupy indexes 1 to 4, and PageFooterSection3, 4, 2,
    ''' 5 and 1 occupy 11 to 15, so the digit in a name says nothing about position. Removing a
    ''' section from the layout shifts every later index, and the last accessors then point past the
    ''' end.
    ''' </summary>
    <Browsable(false)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          ' The accessors do no bounds check of their own, so a mismatch with the layout shows up
          ' only when a property is read.
          return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          ' DetailSection2 at index 7 is the only detail-named section in this layout.
          return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          ' ReportFooterSection5 (index 9) and Section5 (index 10) lie between the detail-named
          ' section and the page-footer-named block.
          return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    ''' <summary>
    ''' Five page-footer-named sections close the list (11 to 15); code that formats or suppresses
    ''' one must reach it through its property, not through the number in its name.
    ''' </summary>
    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property PageFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <Browsable(false)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
          return Me.ReportDefinition.Sections(15)
        End Get
    End Property


    ''' <summary>
    ''' Twenty positional parameter accessors, ParameterFields(0) to (19). The first three match
    ''' DebitNote (CompanyName 0, Logo 1, CurrCode 2), but from index 3 on the two layouts differ. A
    ''' helper that fills parameters by index for one report would fill the wrong fields in the
    ''' other.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Logo is fetched like the text parameters; how its value is used is decided in the
            ' .rpt, not here.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            ' RsInWords sits at 3 here, directly after CurrCode, rather than last as in DebitNote.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
        Get
            ' TC1 to TC4 occupy consecutive indexes 4 to 7, so TCn is at 3 + n, for example TC1 at
            ' 4 and TC4 at 7.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TaxAmt() As CrystalDecisions.Shared.IParameterField
        Get
            ' TaxAmt is index 8 here versus 3 in DebitNote.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_QuotationHeader() As CrystalDecisions.Shared.IParameterField
        Get
            ' QuotationHeader (10) and Address (11) come before the Value/Label block.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property


    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

    ''' <summary>
    ''' Value and Label parameters interleave: Value n is at 10 + 2n and Label n at 11 + 2n, for
    ''' example Value3 at 16 and Label3 at 17. Code that fills them pairwise must keep this
    ''' ordering.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 19 is the last accessor, so the layout must define at least twenty parameters
            ' for it to resolve.
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property

 End Class


        ''' <summary>
        ''' ICachedReport component for PI_Print_Fmt2, following the same pattern as the cached
        ''' wrappers for the other reports: a fresh report per call and fixed caching settings.
        ''' </summary>
        <ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
        Public class CachedPI_Print_Fmt2
            Inherits Component
            Implements ICachedReport

        ''' <summary>
        ''' A parameterless constructor is what lets the designer and toolbox create this component.
        ''' </summary>
        Public sub New()
            MyBase.New
        End Sub

        Public Overridable Overloads Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
            ' Each call returns a new PI_Print_Fmt2, so callers filling its twenty parameters
            ' never share an instance through this method; Site is copied so the report sees this
            ' component's container.
            Dim rpt As PI_Print_Fmt2 = New PI_Print_Fmt2()
            rpt.Site = Me.Site
            Return rpt
        End Function

        Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
            ' No custom key is supplied; request is unused and the result is always Nothing.
            Dim key As String = nothing

            Return key
        End Function

        Public Overridable Overloads Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
            Get
                ' Always True; the setter ignores input.
                Return true
            End Get
            Set
        'Do nothing
            End Set
        End Property

        Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
            Get
                ' Fixed at False whatever is assigned.
                Return false
            End Get
            Set
        'Do nothing
            End Set
        End Property

        Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
            Get
                ' Library default timeout; an assigned TimeSpan is discarded.
                Return CachedReportConstants.DEFAULT_TIMEOUT
            End Get
            Set
        'Do nothing
            End Set
        End Property
    End Class


End Namespace
