' Wraps the embedded CreditNote_GST.rpt layout in a typed ReportClass subclass whose read-only
' properties return its sections and parameter fields by fixed position, and adds a Component that
' hands out new instances through ICachedReport. Neither class keeps fields of its own. Each
' accessor reads ReportDefinition or DataDefinition afresh, so the only shared state is the
' definition the base class loads from the resource names given here. Callers get a CreditNote_GST
' directly or from CachedCreditNote_GST.CreateReport. Every overridden setter stores nothing, so
' the resource names, the generator flag and the cache settings are fixed in code.
Imports System.ComponentModel

Namespace ELMEVEX
''' <summary>
''' Typed wrapper over the embedded CreditNote_GST.rpt layout. Every section and parameter accessor
''' below reaches into the loaded report by position. Change this class and the .rpt file together,
''' because reordering sections or parameters in the report designer rebinds these properties to
''' other objects.
''' </summary>
Public Class CreditNote_GST
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Name of the report file as an embedded resource. The setter discards any value, so an
    ''' instance cannot be pointed at another layout. Keep this equal to the .rpt file name in the
    ''' project.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Returned as a bare file name with no namespace. FullResourceName holds the qualified
            ' form separately, so renaming the .rpt means editing both literals.
            Return "CreditNote_GST.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; the setter ignores assignments, so this class cannot switch it off.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Returned unconditionally, so an assignment made through a base-class reference still
            ' reads back as True.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified name the embedded layout is loaded from. It must equal "ELMEVEX."
    ''' followed by the file name in ResourceName. Moving the .rpt file or changing the root
    ''' namespace without updating this string leaves the layout unreachable.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Neither the prefix nor the file name is computed from ResourceName or from the
            ' assembly, so nothing keeps this string in step automatically.
            Return "ELMEVEX.CreditNote_GST.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer-generated code because the value comes from
    ''' the loaded report definition and cannot be assigned. Serializing it would emit code with
    ''' nothing to set. The same pair of attributes is repeated on every section and parameter
    ''' accessor below.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section accessors use fixed indices 0 through 16, so the layout must hold at least
            ' 17 sections in this order. Property names do not follow the index:
            ' ReportHeaderSection4 is index 1 and PageHeaderSection1 is index 3. Match a property
            ' to a band by its index, not its name.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' There is no backing field. Each read asks ReportDefinition.Sections again, so the property
    ''' always yields whatever band sits at position 1 of the loaded layout.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Worked case: if the designer deletes the band at index 0, the band now at 2 moves
            ' here, and Section2 starts returning what this property returned before.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The numbers in these names are not indices: Section1 is 0, Section2 is 2, Section3 is 4,
    ''' Section4 is 7 and Section5 is 9.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Needs the layout to hold at least four sections, because the accessor does no count check
    ''' before indexing.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Sits between the page header at 3 and the first detail band at 5. A band added in the
    ''' designer between them shifts DetailSection2 and everything after it up by one.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' DetailSection2 and DetailSection3 are adjacent at 5 and 6. Swapping those bands in the
    ''' designer swaps what the two properties return, with no change needed here.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Index 6 is the last detail band exposed. A further detail band inserted after it would
    ''' become index 7, so Section4 would return it and ReportFooterSection5 would return the band
    ''' Section4 returns now.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' Index 7 lies between the detail bands and the report footer, and this number is its only
    ''' link to a band.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    ''' <summary>
    ''' The report footer is read from 8, ahead of Section5 at 9 and all seven page footers at 10 to
    ''' 16. Band order here therefore does not follow the header, detail, footer order the names
    ''' suggest.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    ''' <summary>
    ''' Index 9 is the last plain-numbered Section accessor, and it needs at least ten sections in
    ''' the layout.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
             System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indices 10 to 16 are seven page footer sections whose suffixes (2, 3, 8, 6, 4, 5, 1)
            ' are not in index order. Inserting a band before them shifts each one by one.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    ''' <summary>
    ''' Suffix 3 at index 11 follows suffix 2 at 10. From index 12 on the suffix stops rising, so
    ''' the next index cannot be inferred from a name.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    ''' <summary>
    ''' Suffix 8 is read from index 12, the third page footer. Seven page footers are exposed and
    ''' none is named PageFooterSection7.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    ''' <summary>
    ''' Suffix 6 maps to index 13. To find the index for a page footer name, read the Sections
    ''' argument below rather than counting suffixes.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    ''' <summary>
    ''' Suffix 4 maps to index 14, two places after suffix 6. Adding or removing one page footer
    ''' band in the designer remaps this one to a differently named neighbour.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    ''' <summary>
    ''' Suffix 5 maps to index 15, directly before the last accessor at 16.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property

    ''' <summary>
    ''' Suffix 1 is read last among the page footers, from index 16, rather than first.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 16 is the last section exposed. A layout with fewer sections fails only when
            ' this property is read.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property

    ''' <summary>
    ''' Only locates the field. No value is assigned here, so supplying the Return_id value is left
    ''' to whoever holds the report instance.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Return_id() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are read by position in DataDefinition.ParameterFields, indices 0 through
            ' 57, so the report must define 58 parameters in exactly this order. Only the index
            ' links a property to a report field; the property name does not. Adding a parameter
            ' anywhere but the end of the designer list moves every later accessor onto a
            ' different field. Values set through the old property name then land in the wrong
            ' place, with no compile error.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    ''' <summary>
    ''' Worked case: a parameter inserted at index 1 in the designer would make this property return
    ''' the new field, while Parameter_Return_date returned the field this one returns now.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Return_no() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2. This class never inspects the field's declared value type, so the value supplied
    ''' must match whatever type the layout gives it.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Return_date() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    ''' <summary>
    ''' Amounts occupy indices 3 to 6 in the order VAT, total, discount, net. A parameter inserted
    ''' at 3 would make Parameter_Total_Amount return the field that now carries the VAT amount.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_VAT_Amount() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    ''' <summary>
    ''' Index 4. This class does not compute the total from the other amount fields or check it
    ''' against them, so each amount is shown as supplied.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Total_Amount() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    ''' <summary>
    ''' Index 5, between the total at 4 and the net amount at 6. No relation among these three is
    ''' enforced here.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Discount_Amount() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    ''' <summary>
    ''' Index 6 is the last of the four amount fields at the head of the list.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Net_Amount() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    ''' <summary>
    ''' Remarks at 7 separates the amount fields at 3 to 6 from the duty and tax fields at 8 to 12.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Remarks() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    ''' <summary>
    ''' DutyAmt at 8 starts the run that ends with IGSTAmt at 12. Each is a separate parameter with
    ''' no computed link to the amounts above.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_DutyAmt() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property

    ''' <summary>
    ''' Index 9. PlaceofSupply and StateCode at 10 are independent fields, and this class does not
    ''' check that they agree.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PlaceofSupply() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property

    ''' <summary>
    ''' Index 10. With CState at 21 and State at 39 later, three fields have similar names, and each
    ''' is bound only by its index.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_StateCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property

    ''' <summary>
    ''' SGSTAmt at 11 and IGSTAmt at 12 are separate fields. This class neither picks one nor
    ''' computes either, so the caller supplies both.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_SGSTAmt() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property

    ''' <summary>
    ''' Index 12 is the last of the opening tax and amount run, and the company block starts
    ''' directly after it at 13.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_IGSTAmt() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property

    ''' <summary>
    ''' Within the company block the C prefix is not consistent. Company_Name, Company_Code and
    ''' Contact_Person at 13 to 15 lack it, while CAdd1 onward from 16 carry it.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Company_Name() As CrystalDecisions.Shared.IParameterField
        Get
            ' Indices 13 to 28 are the block that starts with Company_Name, and 29 to 44 the block
            ' that starts with Customer_Name. The two blocks use close names, such as CAdd1 and
            ' Address1, CCity and City, Contact_Person and CContact_Person. Check the index before
            ' wiring a value to either one.
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

    ''' <summary>
    ''' Index 14. Parameter_Customer_Code at 30 is the field of the same stem in the customer block,
    ''' sixteen positions later.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Company_Code() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(14)
        End Get
    End Property

    ''' <summary>
    ''' Contact_Person at 15 belongs to the company block even though it has no C prefix, while
    ''' CContact_Person at 31 belongs to the customer block. The prefix does not mark the block.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Contact_Person() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(15)
        End Get
    End Property

    ''' <summary>
    ''' CAdd1 at 16 pairs with Address1 at 33, an offset of 17, but CCity at 19 pairs with City at
    ''' 37, an offset of 18. No fixed offset maps one block onto the other.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CAdd1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(16)
        End Get
    End Property

    ''' <summary>
    ''' Index 17, directly after CAdd1. Parameter_Address2 at 34 is a different field in the
    ''' customer block.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CAdd2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(17)
        End Get
    End Property

    ''' <summary>
    ''' Index 18. Parameter_Area_Code at 36 is the customer-block field with a similar name.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CAreaCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(18)
        End Get
    End Property

    ''' <summary>
    ''' Index 19. Parameter_City at 37 differs only by the C prefix, so a one-letter slip in the
    ''' property name sends the value to the other block.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CCity() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(19)
        End Get
    End Property

    ''' <summary>
    ''' CPin at 20 has no customer-block field with the same stem.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CPin() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(20)
        End Get
    End Property

    ''' <summary>
    ''' Index 21. Parameter_State at 39 and Parameter_StateCode at 10 are separate fields with
    ''' similar names.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CState() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(21)
        End Get
    End Property

    ''' <summary>
    ''' Index 22. Parameter_Country at 40 is the customer-block field of the same stem.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CCountry() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(22)
        End Get
    End Property

    ''' <summary>
    ''' CPhone at 23 and CFax at 24 mirror Phone at 41 and Fax at 42, both eighteen places later.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CPhone() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(23)
        End Get
    End Property

    ''' <summary>
    ''' Index 24. Reading it needs the report to define at least 25 parameters.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CFax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(24)
        End Get
    End Property

    ''' <summary>
    ''' CEmailId at 25 pairs with EmailId at 44, nineteen places later, because the customer block
    ''' places GSTNO ahead of its email field.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CEmailId() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(25)
        End Get
    End Property

    ''' <summary>
    ''' CTNGST at 26, CCST at 27 and CTIN_No at 28 close the company block. The customer block has
    ''' GSTNO at 43 and no fields with these stems.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CTNGST() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(26)
        End Get
    End Property

    ''' <summary>
    ''' Index 27. No logic here ties its value to the tax amount fields at 11 and 12.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CCST() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(27)
        End Get
    End Property

    ''' <summary>
    ''' Index 28 is the last company-block field, and the next index starts the customer block.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CTIN_No() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(28)
        End Get
    End Property

    ''' <summary>
    ''' Customer_Name at 29 opens the customer block, which carries Type at 32 and WebSit at 35 with
    ''' no company-block counterparts.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Customer_Name() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(29)
        End Get
    End Property

    ''' <summary>
    ''' Index 30. It matches Parameter_Company_Code at 14 by stem only, so each must be set on its
    ''' own.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Customer_Code() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(30)
        End Get
    End Property

    ''' <summary>
    ''' CContact_Person at 31 is in the customer block despite its C prefix.
    ''' Parameter_Contact_Person at 15 is the company-block field.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CContact_Person() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(31)
        End Get
    End Property

    ''' <summary>
    ''' Type at 32 sits between CContact_Person and Address1. Inserting or removing it in the
    ''' designer shifts every customer-block field from Address1 at 33 to EmailId at 44 by one.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
         System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Type() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(32)
        End Get
    End Property

    ''' <summary>
    ''' Address1 at 33 and Address2 at 34 are customer-block fields, while CAdd1 and CAdd2 at 16 and
    ''' 17 are their company-block look-alikes.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(33)
        End Get
    End Property

    ''' <summary>
    ''' Index 34. WebSit at 35 sits between this field and Area_Code at 36, unlike the company
    ''' block, where CAreaCode follows CAdd2 directly at 18.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Address2() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(34)
        End Get
    End Property

    ''' <summary>
    ''' The name is used as it stands. The accessor binds only to index 35, so the spelling has no
    ''' bearing on which field it returns.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_WebSit() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(35)
        End Get
    End Property

    ''' <summary>
    ''' Area_Code at 36 and CAreaCode at 18 differ by one underscore and one prefix, and they are
    ''' eighteen positions apart.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Area_Code() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(36)
        End Get
    End Property

    ''' <summary>
    ''' Index 37. Parameter_CCity at 19 is the same-stem field in the company block.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_City() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(37)
        End Get
    End Property

    ''' <summary>
    ''' Index 38. The company block's field in the matching position is CPin at 20.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Zip_Code() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(38)
        End Get
    End Property

    ''' <summary>
    ''' Index 39. Parameter_State, Parameter_CState and Parameter_StateCode are three distinct
    ''' fields at 39, 21 and 10.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_State() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(39)
        End Get
    End Property

    ''' <summary>
    ''' Index 40, eighteen after CCountry at 22.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Country() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(40)
        End Get
    End Property

    ''' <summary>
    ''' Index 41. Setting this when Parameter_CPhone was meant puts the value in the customer block,
    ''' and this class raises no error.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Phone() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(41)
        End Get
    End Property

    ''' <summary>
    ''' Index 42, the customer-block partner of CFax at 24.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Fax() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(42)
        End Get
    End Property

    ''' <summary>
    ''' GSTNO at 43 comes before EmailId at 44. This is the reverse of the company block, where
    ''' CEmailId at 25 precedes the CTNGST, CCST and CTIN_No fields.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_GSTNO() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(43)
        End Get
    End Property

    ''' <summary>
    ''' Index 44 is the last customer-block field. Signature at 45 begins the trailing fields that
    ''' belong to neither block.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_EmailId() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(44)
        End Get
    End Property

    ''' <summary>
    ''' Index 45. This class does not inspect or convert the value supplied for it.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Signature() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(45)
        End Get
    End Property

    ''' <summary>
    ''' Index 46. The amount fields at 3 to 6 and 55 are not formatted or converted using this value
    ''' anywhere in this class.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CurrCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(46)
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RsInWords() As CrystalDecisions.Shared.IParameterField
        Get
            ' The amount in words arrives as its own parameter. Nothing in this class derives it
            ' from Net_Amount or Total_Amount, so the caller must keep them consistent.
            Return Me.DataDefinition.ParameterFields(47)
        End Get
    End Property


    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Billtype() As CrystalDecisions.Shared.IParameterField
        Get
            ' Numbering continues straight on from index 47; the blank line above marks no gap in
            ' the parameter sequence.
            Return Me.DataDefinition.ParameterFields(48)
        End Get
    End Property

    ''' <summary>
    ''' Ackdate at 49 precedes AckNo at 50. Swapping them in the designer would swap what these two
    ''' accessors return.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Ackdate() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(49)
        End Get
    End Property

    ''' <summary>
    ''' Index 50. Ackdate, AckNo and IRNNO run consecutively from 49 to 51, so removing any of them
    ''' shifts QRCode and Logo down by one.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_AckNo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(50)
        End Get
    End Property

    ''' <summary>
    ''' The name is used as it stands, and index 51 is its only binding to the report.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_IRNNO() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(51)
        End Get
    End Property

    ''' <summary>
    ''' Index 52. This class passes no value to it and does not build its content from the other
    ''' fields.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_QRCode() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(52)
        End Get
    End Property

    ''' <summary>
    ''' Index 53 ends the run that began at Ackdate. The blank line after it, like the earlier one,
    ''' marks no gap in the numbering.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(53)
        End Get
    End Property


    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Bill_Reff_No() As CrystalDecisions.Shared.IParameterField
        Get
            ' Indices 54 to 57 are the last four parameters, and index 57 is the highest one read.
            ' A report with 57 or fewer parameters fails only when Parameter_OtherDesc is read,
            ' not when the report is created.
            Return Me.DataDefinition.ParameterFields(54)
        End Get
    End Property

    ''' <summary>
    ''' Parameter_Amount at 55 is a different field from Total_Amount at 4 and Net_Amount at 6. None
    ''' of the three is copied into another by this class.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Amount() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(55)
        End Get
    End Property

    ''' <summary>
    ''' Otherreq at 56 and OtherDesc at 57 are the final pair. Adding a parameter at the end of the
    ''' designer list leaves every index here unchanged, while adding one before 56 moves both.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(56)
        End Get
    End Property

    ''' <summary>
    ''' Reading this property is the check that the report defines all 58 parameters. Lower indices
    ''' can succeed on a shorter list.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_OtherDesc() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(57)
        End Get
    End Property

End Class

''' <summary>
''' Component that report viewers can hold to obtain CreditNote_GST instances through ICachedReport.
''' Every setter below discards its value, so these getters fix the caching settings and neither the
''' designer nor running code can change them.
''' </summary>
<Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCreditNote_GST
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Always True; the setter ignores assignments.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' The setter is empty, so overriding this property in a subclass is the only way to
            ' report a different value.
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Always False, so cached instances of this report do not share database logon information
    ''' with other reports.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Overridable like the other members, so a subclass can return True, while this class
            ' always returns False.
            Return False
        End Get
        Set(value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Declared Overridable, so a derived class is the route to a different timeout.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant; an assigned TimeSpan is discarded.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Typed as ReportDocument even though it builds a CreditNote_GST, so callers needing the
    ''' section and parameter accessors must cast the result back.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds a fresh CreditNote_GST on every call, so any reuse of loaded instances happens in
        ' the caller, not here.
        Dim cachedReport As CreditNote_GST = New CreditNote_GST
        ' Passes on this component's Site so the report sees the same container services; an
        ' unsited wrapper passes Nothing.
        cachedReport.Site = Me.Site
        ' This component keeps no reference to the new report, so releasing it is up to the
        ' caller.
        Return cachedReport
    End Function

    ''' <summary>
    ''' A request of Nothing causes no failure here, because the argument is never dereferenced.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Request data is never read and the result is always Nothing, so this method supplies no
        ' customized cache key and does not separate requests by their values.
        Dim key As String = Nothing

        Return key
    End Function

End Class
End Namespace
