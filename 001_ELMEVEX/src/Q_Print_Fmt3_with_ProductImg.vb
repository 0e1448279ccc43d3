' Binds one embedded Crystal Reports layout to a strongly typed report class, and pairs it with a
' component that hands out fresh instances for cached report sources. The report class names its
' .rpt resource. It then exposes each layout section and each parameter field through a property
' that reads a fixed zero-based position in the loaded definition, so the property order mirrors
' the order stored in the .rpt file. Callers reach parameters and section formatting through these
' properties before the report is shown or exported. The cached component builds a new report
' object on every CreateReport call and copies its own Site onto it. Its cache settings come from
' fixed getters whose setters discard what they receive.
Namespace ELMEVEX
''' <summary>
''' Every accessor below depends on the position of items inside the embedded definition, not on
''' their names. If sections or parameters are added, removed or reordered in the layout, these
''' indexes must be renumbered to match, or the properties will return the wrong item or run out of
''' range.
''' </summary>
Public Class Q_Print_Fmt3_with_ProductImg
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Only the base constructor runs here. The layout itself comes from the embedded resource
    ''' named by ResourceName and FullResourceName, not from anything set up in this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns the bare file name of the layout. The setter discards any value, so assigning a
    ''' different name at run time has no effect on which layout is loaded.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "Q_Print_Fmt3_with_ProductImg.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property


    ''' <summary>
    ''' Fixed at True, and assignments are discarded. The value the base class sees can change only
    ''' by editing this getter.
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
    ''' The setter throws away whatever is assigned, so the namespace-qualified string returned
    ''' below is the only full name the base class ever receives.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' This must match the embedded resource name exactly, including the namespace prefix.
            ' Renaming the .rpt file or the ELMEVEX namespace without updating this string leaves
            ' the report with no definition to load.
            Return "ELMEVEX.Q_Print_Fmt3_with_ProductImg.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property


    ''' <summary>
    ''' Browsable(False) keeps this accessor out of the designer's property grid. The Hidden setting
    ''' stops the designer from writing it into generated code. The same pair of attributes is
    ''' applied to every section and parameter accessor in this class.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections(0) is the first section in the stored layout order. Only the index decides
            ' which section comes back; the property name plays no part in the lookup.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 1 is the second section. The numeric suffixes in these section names are not
            ' in position order, so match a property to the layout by its index, not by its name.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageHeaderSection2 comes before PageHeaderSection1 because index 3 precedes index 4.
            ' This is an example of the name suffixes not tracking position.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 sits at index 5, between the page header sections at 3 and 4 and the two
            ' detail sections at 6 and 7.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The Section object returned here exposes formatting such as SectionFormat, which a
            ' caller can change on this report instance before it is rendered.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 is index 7, the eighth section and the second of the two detail bands
            ' exposed here.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportFooterSection5 is at index 9, ahead of the page footer run that fills indexes
            ' 11 through 20. Report footer entries are therefore not grouped at the end of this
            ' collection.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes 11 through 20 are ten page footer sections whose name suffixes run 3, 4, 6,
            ' 7, 8, 9, 10, 2, 5, 1. To hide or show one, locate it by index rather than by suffix.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 20 is the highest section index read here, so this class assumes a layout of
            ' at least 21 sections. With fewer, reading this property or any other accessor whose
            ' index is past the end fails.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter fields are read from DataDefinition.ParameterFields by zero-based
            ' position, so index 0 is the first parameter stored in the layout. Values are usually
            ' supplied through SetParameterValue on the report or through the field's
            ' CurrentValues before the report runs.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 1 is the second of the 30 parameter accessors in this class, which cover
            ' indexes 0 through 29. Parameter_Logo here and Parameter_Logo1 at index 26 are
            ' separate fields and are set separately.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            ' Indexes 2 and 3 hold Parameter_CurrCode and Parameter_RsInWords. Each property
            ' returns whatever field sits at its position, so a mismatch between these names and
            ' the layout shows up only as wrong output, not as an error.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_TC1 through Parameter_TC4 occupy consecutive indexes 4 to 7. Inserting a
            ' parameter ahead of them in the layout shifts all four properties onto the wrong
            ' fields.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TaxAmt() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_TaxAmt at index 8 and Parameter_tax at index 22 are different positions,
            ' so setting one leaves the other untouched.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_QuotationHeader() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_QuotationHeader at 10 and Parameter_Address at 11 come just before the
            ' Value/Label block that starts at 12.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
        Get
            ' From index 12 the Value and Label parameters alternate. Value n sits at 12 + 2(n -
            ' 1) and Label n at 13 + 2(n - 1), so for n = 3 that gives 16 and 17, and the block
            ' ends with Label4 at 19.
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Payment() As CrystalDecisions.Shared.IParameterField
        Get
            ' Indexes 20 through 22 are Parameter_Payment, Parameter_delivery and Parameter_tax,
            ' in that order.
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_delivery() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_tax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_Billtype at 23 and Parameter_Greeting at 24 are followed by Parameter_img
            ' at 25.
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Greeting() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(24)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_img() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_img at index 25 is a different field from the two logo parameters at
            ' indexes 1 and 26.
            Return Me.DataDefinition.ParameterFields(25)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(26)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_formart() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter_formart at 27 and Parameter_Rateformat at 29 are separate fields, with
            ' Parameter_Otherreq between them at 28.
            Return Me.DataDefinition.ParameterFields(27)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(28)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 29 is the thirtieth and last parameter accessor. Any parameter placed after it
            ' in the layout has no typed property here and must be reached through
            ' DataDefinition.ParameterFields directly.
            Return Me.DataDefinition.ParameterFields(29)
        End Get
    End Property

End Class

''' <summary>
''' ToolboxBitmap borrows the report.bmp resource from the assembly that defines ExportOptions,
''' which gives this component its toolbox icon in the designer. The component keeps no fields, so
''' instances differ only in the Site they carry.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedQ_Print_Fmt3_with_ProductImg
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' The constructor sets nothing up, because every cache setting below is produced by a getter,
    ''' not read from stored state.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Always returns True, which marks reports from this component as cacheable. The setter
    ''' discards its argument, so callers cannot turn caching off by assignment.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, and the setter ignores any value passed in. Logon sharing cannot be switched
    ''' on through this property.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Returns the library's DEFAULT_TIMEOUT constant instead of a span of its own, so the expiry
    ''' follows that constant. Assigned spans are discarded.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As System.TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Each call builds a new report object instead of reusing one. Parameter values and section
    ''' changes made on one returned report do not carry over to the next.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Q_Print_Fmt3_with_ProductImg = Nothing
        rpt = New Q_Print_Fmt3_with_ProductImg
        ' Copying Site places the report in the same container as this component. When the
        ' component is not sited, Site is Nothing and the report receives Nothing as well.
        rpt.Site = Me.Site
        ' The result is typed as ReportDocument, so a caller that needs the section and parameter
        ' accessors must cast it back to Q_Print_Fmt3_with_ProductImg.
        Return rpt
    End Function

    ''' <summary>
    ''' The request argument is never read, and the method always returns Nothing, so no
    ''' request-specific key is built here.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
End Namespace
