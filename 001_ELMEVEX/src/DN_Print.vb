' Wraps the DN_Print report layout that is embedded in the assembly, and CachedDN_Print creates
' its instances for the report cache. The report engine reads ResourceName and FullResourceName to
' find the layout. The read-only Section and Parameter_ properties then return objects from the
' loaded definition by position. Every accessor uses a fixed index, so each one stays correct only
' while the sections and parameter fields in the .rpt keep the order assumed here.
Option Strict On
Option Explicit On

Imports System.ComponentModel

Namespace ELMEVEX
Public Class DN_Print
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Only the base constructor runs here, and the layout is located later through the resource
    ''' name properties.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The setter ignores assignments, so the resource name is fixed for the class.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "DN_Print.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' This is fixed at True, and any assigned value is discarded.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' This namespace-qualified name has to match the name under which the .rpt is embedded, or the
    ''' layout cannot be found.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ELMEVEX.DN_Print.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Browsable(False) hides these accessors from the property grid, and Hidden keeps the designer
    ''' from serializing them, since each is read from the loaded layout rather than stored.
    ''' </summary>
    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are addressed by index 0 through 10 in layout order. Names such as
            ' ReportHeaderSection5 at index 2 don't follow that numbering, so check the index, not
            ' the name, when the layout changes.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property ReportHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes 7 and 8 are the two detail sections, and adding a section above them in the
            ' layout would shift these and every later index.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
     Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 10 is the highest section read, so a layout with fewer sections leaves the top
            ' indexes out of range.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property


    <Browsable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter fields are read by position 0 through 4, so the parameters in the .rpt
            ' must stay in the order these five properties assume.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_AuthorisedSignatory() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_LoginuserName() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 4 is the last parameter with a typed accessor, so any further parameter must
            ' be reached through DataDefinition.ParameterFields directly.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
End Class
End Namespace
