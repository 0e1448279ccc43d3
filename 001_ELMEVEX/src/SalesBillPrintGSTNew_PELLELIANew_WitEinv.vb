' Binds one embedded Crystal Reports definition to a ReportClass subclass and gives its report
' sections and parameter fields named, read-only properties. The three overridden identity
' properties return fixed strings or a fixed flag, so the report this class stands for is set in
' code and not by assignment. Section getters go to ReportDefinition.Sections and parameter
' getters go to DataDefinition.ParameterFields. Each getter reads the base-class collection afresh
' on every call with a hard-coded index. The class declares no fields of its own, and nothing
' declared here sets a data source or a parameter value: the getters only hand back the objects.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Namespace ELMEVEX

''' <summary>
''' Typed wrapper over the embedded report. Every section and parameter accessor below reads by
''' position, not by name. The order of sections and parameter fields inside the .rpt must stay as
''' these indexes expect. Reordering, adding or removing one there silently changes what each
''' property returns.
''' </summary>
Public Class SalesBillPrintGSTNew_PELLELIANew_WitEinv
    Inherits ReportClass

    ''' <summary>
    ''' The empty body adds nothing to construction beyond the implicit ReportClass constructor
    ''' call; the only report-specific information this class supplies comes from the overridden
    ''' name properties below.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Assigning another name raises no error, so code that tries to switch reports through this
    ''' property gets no sign that its value was dropped.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Must match the embedded report's file name. The setter does nothing, so this cannot
            ' be redirected at run time.
            Return "SalesBillPrintGSTNew_PELLELIANew_WitEinv.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Built the same way as ResourceName, with a constant getter paired with an empty setter, so
    ''' reading it right after assigning False still yields True.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always True; assignments are ignored.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Because the name is a plain string literal, a mismatch with the assembly's actual embedded
    ''' resource name is not caught at build time and can show up only at run time.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Namespace plus file name: "ELMEVEX" + "." +
            ' "SalesBillPrintGSTNew_PELLELIANew_WitEinv.rpt". Renaming the namespace or the .rpt means
            ' this string has to change with it.
            Return "ELMEVEX.SalesBillPrintGSTNew_PELLELIANew_WitEinv.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The section accessors cover indexes 0 through 20, which is 21 sections. They are hidden from
    ''' the property grid and from designer serialization, so nothing about them is written into
    ''' form code.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0. The number at the end of each section name does not follow position:
            ' ReportHeaderSection3 is index 1, while ReportHeaderSection1 is index 4.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Each section getter evaluates Me.ReportDefinition.Sections(n) on every read and caches
    ''' nothing, so each read returns whatever the collection holds at that index at that moment.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' By name suffix, the report headers at indexes 1 to 6 run in the order 3, 6, 5, 1, 2,
            ' 4.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The attribute pair is the same on every section accessor; a new accessor needs both to stay
    ''' out of the property grid and out of serialized designer code like the others.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Worked case: asking for the sixth header by name gives index 2, the second report
            ' header after Section1, not the sixth section.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 3 is the third report header by position and carries suffix 5; the index, not
            ' the suffix, decides which section comes back.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' ReportHeaderSection1 at index 4 is the fourth report header by position; code that
            ' assumes suffix 1 means the first header would want index 1, which is
            ' ReportHeaderSection3.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Suffixes 1 and 2 sit next to each other at 4 and 5, the only neighbouring pair among
            ' the headers whose suffixes rise by one.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 6 closes the header run. Adding a header in the .rpt at this point would shift
            ' Section2 and every later section accessor's target by one.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section2 and Section3 sit at 7 and 8, between the last report header and the first
            ' detail section.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Here the suffix and the index step together: Section2 is 7 and Section3 is 8.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The two detail sections take indexes 9 and 10.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 at 10 follows DetailSection1 at 9, so for the detail pair the suffix
            ' order matches position.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    ''' <summary>
    ''' Section1 to Section4 are not contiguous: they sit at 0, 7, 8 and 11, with the header and
    ''' detail runs between them.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 11 follows the detail sections.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    ''' <summary>
    ''' This is the only report footer accessor in the class, and Section4 at 11 sits directly
    ''' before it.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 12. This report footer comes before all the page footer accessors.
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Page footers fill indexes 13 to 20. Their name suffixes run in the order 2, 5, 4, 3,
            ' 6, 9, 10, 1, so PageFooterSection1 is the last one, at index 20.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Within the page footer run, the zero-based offset is the index minus 13: 14 − 13 =
            ' 1, so this is the second page footer.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Offset 15 − 13 = 2 makes this the third page footer.
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Offset 16 − 13 = 3, the fourth page footer.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Suffixes 2 to 6 fill indexes 13 to 17 in mixed order, and 9, 10 and 1 take the three
            ' places after them.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Offset 18 − 13 = 5, the sixth page footer.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' PageFooterSection10 carries the highest suffix but is not the last position;
            ' PageFooterSection1 follows it at 20.
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 20 is the highest section index read. The index is a plain integer the
            ' compiler cannot check, so a report with fewer sections fails only when an
            ' out-of-range getter runs.
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property

    ''' <summary>
    ''' The parameter accessors read ParameterFields by position, 0 through 46, which is 47 fields
    ''' in all. Like the sections, they are hidden from the property grid and from designer
    ''' serialization.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
        Get
            ' TC1 to TC4 take the consecutive indexes 0 to 3.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    ''' <summary>
    ''' The parameter accessors spell the hiding attribute as DesignerSerializationVisibility, while
    ''' the section accessors write DesignerSerializationVisibilityAttribute. In VB both name the
    ''' same attribute class, so the two groups are hidden in the same way.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
        Get
            ' With TC1 to TC4 at 0 to 3, TC n sits at index n − 1, so TC2 is 1.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC3() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 2 by the n − 1 rule. Renaming this field in the .rpt would leave the getter
            ' still returning whatever is at position 2.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TC4() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            ' If RsInWords were removed from the .rpt, index 4 would then hold CompanyName, and
            ' this getter would return it without any error.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' The accessor name is only a label on the C# side of nothing: it is never compared
            ' with the field's name in the report, and lookup goes by index 5 alone.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DueDat() As CrystalDecisions.Shared.IParameterField
        Get
            ' DueDat and CurrCode sit at 7 and 8, between Signature at 6 and the first label at 9.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            ' CurrCode at 8 is the last field before the label run, and it is the base of the
            ' offsets 8 + n for labels and 12 + n for values.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Label n sits at index 8 + n, so Label1 is 9 and Label4 is 12.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label2() As CrystalDecisions.Shared.IParameterField
        Get
            ' Label2: 8 + 2 = 10.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label3() As CrystalDecisions.Shared.IParameterField
        Get
            ' Label3: 8 + 3 = 11. Its matching Value3 is four places on, at 15.
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Label4() As CrystalDecisions.Shared.IParameterField
        Get
            ' Label4 at 12 closes the labels and Value1 at 13 opens the values, so the two runs
            ' sit back to back with no field between them.
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Value n sits at index 12 + n, so Value1 is 13 and Value4 is 16. Each one is four
            ' places after the label with the same suffix.
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value2() As CrystalDecisions.Shared.IParameterField
        Get
            ' Value2: 12 + 2 = 14, four after Label2 at 10.
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value3() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Value4() As CrystalDecisions.Shared.IParameterField
        Get
            ' Value4 at 16 ends the value run, and nontaxableamt at 17 follows it.
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_nontaxableamt() As CrystalDecisions.Shared.IParameterField
        Get
            ' nontaxableamt at 17 comes directly before taxableamt at 18. Swapping them in the
            ' .rpt would swap the amounts these two properties return.
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_taxableamt() As CrystalDecisions.Shared.IParameterField
        Get
            ' taxableamt at 18 is the field directly before Logo at 19.
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' The Logo-named fields are spread apart: Logo is at 19, BanLogo at 27, Logo1 at 30
            ' and Logo2 at 40. Their name suffixes do not give their positions.
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            ' Address at 20 sits between Logo at 19 and Billtype at 21, well apart from
            ' CompanyName at 5.
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
        Get
            ' An insertion anywhere before Billtype in the .rpt shifts its index and every later
            ' one up by one. CustomerDtlForMultiRecords would then sit at 47 while its getter
            ' still reads 46.
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_pono() As CrystalDecisions.Shared.IParameterField
        Get
            ' pono at 22 and Podate at 23 are adjacent. Depart at 24 and PayRef at 25 follow them.
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Podate() As CrystalDecisions.Shared.IParameterField
        Get
            ' Podate at 23, one after pono at 22; the pair keeps the same order as their accessor
            ' declarations.
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Depart() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(24)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PayRef() As CrystalDecisions.Shared.IParameterField
        Get
            ' PayRef at 25 and PrintCopy at 26 are adjacent, and BanLogo at 27 follows PrintCopy.
            Return Me.DataDefinition.ParameterFields(25)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PrintCopy() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(26)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BanLogo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(27)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Prefix() As CrystalDecisions.Shared.IParameterField
        Get
            ' Prefix at 28 sits between BanLogo at 27 and BannerImg at 29.
            Return Me.DataDefinition.ParameterFields(28)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_BannerImg() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(29)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
        Get
            ' Logo1 at 30 comes after BannerImg at 29 and before Dateandtimereq at 31.
            Return Me.DataDefinition.ParameterFields(30)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Dateandtimereq() As CrystalDecisions.Shared.IParameterField
        Get
            ' Dateandtimereq at 31 directly precedes QRCode at 32.
            Return Me.DataDefinition.ParameterFields(31)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_QRCode() As CrystalDecisions.Shared.IParameterField
        Get
            ' QRCode at 32, EWAYQRCODE at 43 and EINVQRCODE at 44 are three distinct parameter
            ' fields, each at its own index.
            Return Me.DataDefinition.ParameterFields(32)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_IRNNO() As CrystalDecisions.Shared.IParameterField
        Get
            ' IRNNO, AckNo and Ackdate take the consecutive indexes 33 to 35.
            Return Me.DataDefinition.ParameterFields(33)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_AckNo() As CrystalDecisions.Shared.IParameterField
        Get
            ' AckNo at 34 is the middle of the IRNNO, AckNo, Ackdate run.
            Return Me.DataDefinition.ParameterFields(34)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Ackdate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(35)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
        Get
            ' Rateformat at 36 follows Ackdate at 35.
            Return Me.DataDefinition.ParameterFields(36)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ReverseChargeApplicable() As CrystalDecisions.Shared.IParameterField
        Get
            ' ReverseChargeApplicable at 37 and ISEWAY at 38 come right after Rateformat at 36.
            Return Me.DataDefinition.ParameterFields(37)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_ISEWAY() As CrystalDecisions.Shared.IParameterField
        Get
            ' ISEWAY at 38 and EWAYQRCODE at 43 are five positions apart, with Otherreq, Logo2,
            ' Contact_Not_Req_SI and Withnetrate at 39 to 42 between them.
            Return Me.DataDefinition.ParameterFields(38)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
        Get
            ' Otherreq at 39 sits directly before Logo2 at 40.
            Return Me.DataDefinition.ParameterFields(39)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(40)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Contact_Not_Req_SI() As CrystalDecisions.Shared.IParameterField
        Get
            ' The underscores are part of the accessor name and play no part in finding the field,
            ' which goes by index 41 alone.
            Return Me.DataDefinition.ParameterFields(41)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Withnetrate() As CrystalDecisions.Shared.IParameterField
        Get
            ' Withnetrate at 42 is the last field before the adjacent pair at 43 and 44.
            Return Me.DataDefinition.ParameterFields(42)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_EWAYQRCODE() As CrystalDecisions.Shared.IParameterField
        Get
            ' EWAYQRCODE at 43 and EINVQRCODE at 44 are adjacent, so swapping them in the .rpt
            ' swaps what these two getters return.
            Return Me.DataDefinition.ParameterFields(43)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_EINVQRCODE() As CrystalDecisions.Shared.IParameterField
        Get
            ' EINVQRCODE at 44 is followed by PI_No_Required at 45, the second-last field.
            Return Me.DataDefinition.ParameterFields(44)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PI_No_Required() As CrystalDecisions.Shared.IParameterField
        Get
            ' PI_No_Required at 45 is one before CustomerDtlForMultiRecords at 46, the highest
            ' parameter index this class reads.
            Return Me.DataDefinition.ParameterFields(45)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CustomerDtlForMultiRecords() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 46 is the last parameter. A parameter added to the .rpt needs its own accessor
            ' here, at whatever position the report gives it.
            Return Me.DataDefinition.ParameterFields(46)
        End Get
    End Property

End Class

End Namespace
