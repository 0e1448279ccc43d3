' Exposes one Crystal Reports layout as a typed report class. The base ReportClass finds the
' embedded layout through the resource-name properties overridden here. Each read-only property
' then returns one section or parameter field, chosen by its position in the loaded definition.
' The class keeps no fields of its own, so every accessor reads ReportDefinition or DataDefinition
' on the base class each time it is called.
Namespace ELMEVEX
''' <summary>
''' Typed wrapper over IR_Print_FmtWithout_Amt.rpt, built the same way as SalesBillPrintGSTNew. It
''' uses fixed resource names and position-based accessors, which must track the layout file.
''' </summary>
Public Class IR_Print_FmtWithout_Amt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Only calls the base constructor. The layout is not opened here; the base class gets it from
    ''' the resource-name properties below.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Always returns the bare file name. The setter discards any value, so assigning a different
    ''' name leaves this class tied to this one layout file.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "IR_Print_FmtWithout_Amt.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at True. Assignments are discarded, as with the other overridden properties, so
    ''' callers cannot switch it off.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Must equal the embedded resource name of the .rpt. Renaming the file or the root
            ' namespace breaks loading. The setter ignores its value.
            Return "ELMEVEX.IR_Print_FmtWithout_Amt.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The two attributes hide the property from the Properties window and keep the designer from
    ''' writing it into serialized form code. This applies to every section and parameter accessor
    ''' below, so they are only reachable from code.
    ''' </summary>
    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Nine sections, indices 0 to 8, read by position. PageHeaderSection1 and
            ' PageFooterSection1 sit between numbered sections, so the names say nothing about
            ' order. Only the index ties an accessor to a layout section.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The numeral in ReportHeaderSection4 has no link to its index. It is the second
            ' section, at index 1, between Section1 at 0 and Section2 at 2.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 sits at index 4, after the page header at 3 and before the detail section
            ' at 5. Adding a section anywhere before index 4 in the layout shifts this accessor
            ' and every later one by one place.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' DetailSection2 is the only detail section that has an accessor, at index 5, despite
            ' the 2 in its name.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The report footer comes at index 7, before the page footer at 8, so the footer
            ' accessors also follow storage order, not name order.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Last section index. Reading it throws if the layout has fewer than nine sections.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' Ten parameters at indices 0 to 9. Positions differ from SalesBillPrintGSTNew:
            ' CompanyName is 0 here and 5 there, and RsInWords is 3 here and 4 there. Indices
            ' cannot be shared between the two reports.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Every parameter is fetched by position, so the accessors rely on the layout keeping
            ' this order. For example, if Logo were removed from the layout, index 1 would return
            ' CurrCode, each later accessor would return its neighbour, and reading
            ' Parameter_Otherreq at index 9 would throw.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_QuotationHeader() As CrystalDecisions.Shared.IParameterField
        Get
            ' QuotationHeader at index 5 sits between Signature at 4 and tax at 6. Reordering
            ' parameters in the layout changes which field this property returns, and the compiler
            ' does not catch it.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_tax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
        Get
            ' Billtype is fetched at index 7. Like the others, it returns the field object itself,
            ' so any value set through it lands on the report's own parameter.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Remarks() As CrystalDecisions.Shared.IParameterField
        Get
            ' Remarks is at index 8, just below the highest index, 9, used by Otherreq.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    <System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
        Get
            ' Highest parameter index. A parameter added to the layout needs its own accessor here
            ' with index 10.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
End Class
End Namespace
