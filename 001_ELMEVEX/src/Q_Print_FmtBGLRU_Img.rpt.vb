' Wraps one embedded Crystal Reports layout as a typed report class, and pairs it with a component
' that a report source can use to create and cache instances of it. The engine loads the layout
' through the resource name properties. Each section and parameter accessor then indexes the
' loaded definition by position, not by name, so each accessor only matches its name while the
' layout keeps the same order. When a cache-aware caller needs a report, the companion component's
' CreateReport returns a fresh report object, and the fixed cache settings come from that
' component's other properties.
Namespace ELMEVEX
''' <summary>
''' Every Section and Parameter property below returns an object from a collection that the engine
''' built from the embedded layout. Changing these objects, such as setting a parameter value or
''' hiding a section, affects this instance only. If the .rpt is edited so that sections or
''' parameters move, these properties silently return a different object than their names say.
''' </summary>
Public Class Q_Print_FmtBGLRU_Img
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Does no setup of its own. The layout is resolved by the base class through ResourceName and
    ''' FullResourceName, so nothing here needs to change when the layout changes.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Every getter in this class returns a constant, and every setter discards its value.
    ''' Assigning a different name at run time therefore has no effect, and the class keeps loading
    ''' the same resource.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Q_Print_FmtBGLRU_Img.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True with a setter that ignores its argument, so callers cannot switch this flag
    ''' off by assigning False.
    ''' </summary>
    Public Overrides Property NewGenerator() As System.Boolean
        Get
            Return True
        End Get
        Set(ByVal value As System.Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The engine looks up the embedded layout by this name. It is the namespace ELMEVEX, a dot,
    ''' and the file name returned by ResourceName. Renaming the namespace or the .rpt file without
    ''' changing both strings leaves the class pointing at a resource that does not exist.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELMEVEX.Q_Print_FmtBGLRU_Img.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The two attributes keep these accessors out of the property grid and out of
    ''' designer-generated serialization code, so the designer never tries to persist live section
    ''' objects. The same attribute pair repeats on every accessor below.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 0 in the section collection. Every section accessor uses a hard-coded index
            ' from 0 to 20, which gives 21 sections reachable through this class.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sits at index 1 even though its numeric suffix is 4. The suffixes in these names are
            ' not positions, so use the index in the code, not the name, to tell which section is
            ' returned.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageHeaderSection2 comes before PageHeaderSection1 in the collection: index 3 versus
            ' 4. Reordering these properties by name would not change what they return, because
            ' only the literal index matters.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The report has two detail sections, at indices 6 and 7. Code that shows or hides
            ' detail rows may need to address both of them.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The report footer is at index 9, ahead of the page footer sections. The page footers
            ' fill indices 11 through 20, and the un-prefixed Section5 sits between them at index
            ' 10.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' First of ten page footer accessors. Their name suffixes run 3, 4, 6, 7, 8, 9, 10, 2,
            ' 5, 1 while their indices run 11 through 20 in order. For example, PageFooterSection1
            ' is the last one, at index 20.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 13. Its neighbours PageFooterSection4 and PageFooterSection7 are at 12 and 14,
            ' so the gap in the suffixes (no 5 here) is not a gap in the indices.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageFooterSection2 is at index 18, well after sections with larger suffixes. This is
            ' one more case where a name alone would mislead someone editing by hand.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 20 is the highest section index used. If the layout ends up with fewer than 21
            ' sections, this accessor has no matching entry.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property

    ''' <summary>
    ''' Parameter accessors index DataDefinition.ParameterFields with literals 0 through 25,
    ''' covering 26 parameters in total. As with the sections, a parameter added to or removed from
    ''' the layout shifts every later index, so each later accessor would then return a different
    ''' parameter than its name says.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 0. The parameter name after the Parameter_ prefix is only a label on this
            ' property, and the lookup does not compare it with the field's name in the layout.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 1. The accessor returns the same IParameterField type regardless of what kind
            ' of value the layout expects, so the caller must supply a value that the layout's
            ' field type accepts.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 3, right after CurrCode at 2. These two follow each other in the collection in
            ' this order.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
        Get
            ' TC1 through TC4 occupy four consecutive indices, 4, 5, 6 and 7, so TCn is at index n
            ' + 3. For example, TC3 is at 3 + 3 = 6, which matches its getter.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TaxAmt() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 8, placed between the TC group and Signature at 9. It is not grouped with the
            ' tax accessor at index 22.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_QuotationHeader() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 10, followed by Address at 11. The numbered Value and Label pairs start right
            ' after this.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Value and Label accessors alternate, starting at 12. Value n is at 10 + 2n and Label
            ' n at 11 + 2n. For example, Value3 gives 10 + 6 = 16 and Label3 gives 11 + 6 = 17,
            ' matching their getters. Inserting a parameter between a pair would break this
            ' pattern for every later pair.
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
        Get
            ' Label4 at 11 + 8 = 19 is the last of the alternating pairs. The next accessor,
            ' Payment, is at 20.
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Payment() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_delivery() As CrystalDecisions.Shared.IParameterField
        Get
            ' The lower-case names here and in Parameter_tax are kept as they stand. Renaming the
            ' property is harmless to the lookup, since only the index 21 is used.
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tax() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 22. It is a separate parameter from TaxAmt at index 8.
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Greeting() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(24)
        End Get
    End Property
    <Global.System.ComponentModel.Browsable(false), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 25 is the highest parameter index used, so the layout must define at least 26
            ' parameter fields for every accessor to resolve.
            Return Me.DataDefinition.ParameterFields(25)
        End Get
    End Property

End Class

''' <summary>
''' Implements ICachedReport so that a report source can ask this component for report instances and
''' for its caching settings. The ToolboxBitmap attribute reuses the report.bmp image that sits next
''' to the ExportOptions type, so the component shows a report icon in the toolbox.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedQ_Print_FmtBGLRU_Img
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Holds no state of its own. Every setting below is a constant returned by a getter.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Always reports that the generated report may be cached. The setter body is empty, so
    ''' assigning False leaves the getter still returning True.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, with an ignored setter. Cached instances made through this component do not
    ''' claim shared database logon information, and assigning True changes nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's own default timeout constant instead of a value chosen here. The
            ' empty setter means a caller cannot lengthen or shorten the timeout through this
            ' property.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Builds a brand-new report object on every call, so two callers never share a ReportDocument
    ''' through this method. Any reuse comes from whatever cache asked for the instance.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Q_Print_FmtBGLRU_Img = New Q_Print_FmtBGLRU_Img
        ' Passes this component's Site on to the new report, so the report sits in the same
        ' container context as the component. When the component is not sited, this assigns
        ' Nothing.
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Ignores the request argument completely and gives the same result for every request. As a
    ''' result, this method never makes the cache key depend on request details.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Never assigned after this line, so the function returns Nothing every time.
        Dim key As String = Nothing

        Return key
    End Function

End Class

End Namespace
