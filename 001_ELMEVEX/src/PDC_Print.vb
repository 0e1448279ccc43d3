' Binds a Crystal Reports layout that is compiled into the assembly to a typed ReportClass and
' exposes its nine sections and eleven parameter fields as named properties. The three overridden
' resource properties tell the base class which embedded layout to load, and their setters discard
' any value, so the identity is fixed. Every other accessor looks up its section or parameter by a
' fixed position on each call, so the class and the .rpt file must be kept in step whenever either
' is edited.
Option Explicit On
Option Strict On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Namespace ELMEVEX
''' <summary>
''' Typed wrapper over the embedded PDC_Print.rpt layout. Like PurchaseBillPrint, its accessors
''' index sections and parameters by position, so reordering either in the .rpt breaks them.
''' </summary>
Public Class PDC_Print
    Inherits ReportClass
    
    ''' <summary>
    ''' The short file name is returned unchanged whatever a caller assigns, because the setter
    ''' ignores its value.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "PDC_Print.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' The getter always reports true and assignments are discarded, so callers cannot switch this
    ''' flag off.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' Must equal namespace plus ResourceName, or the embedded report is not found when
            ' loading.
            Return "ELMEVEX.PDC_Print.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hiding these accessors from the Properties window and from designer serialization keeps the
    ''' designer from writing section or parameter objects into generated code; every accessor below
    ''' carries the same pair of attributes.
    ''' </summary>
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Index 0 is ReportHeaderSection3, while ReportHeaderSection1 and ReportHeaderSection2
			' follow at 2 and 3 with Section1 between them. The names do not reflect order.
			Return Me.ReportDefinition.Sections(0)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' The plainly numbered sections are not contiguous in the collection: Section1 is at
			' 1, Section2 at 4, Section3 at 5, Section4 at 7 and Section5 at 8.
			Return Me.ReportDefinition.Sections(1)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' ReportHeaderSection1 comes after Section1, so inserting a section before it in the
			' layout moves this accessor onto the wrong band.
			Return Me.ReportDefinition.Sections(2)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Index 3 is the last header position, with ReportHeaderSection2 directly following
			' ReportHeaderSection1.
			Return Me.ReportDefinition.Sections(3)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Section2 and Section3 sit between the header sections and the detail section at 6.
			Return Me.ReportDefinition.Sections(4)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(5)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' This is the only detail section, at index 6. The layout is expected to hold nine
			' sections, numbered 0 to 8.
			Return Me.ReportDefinition.Sections(6)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Section4 follows the detail section, so a new band placed after the detail in the
			' layout shifts this index and the one below.
			Return Me.ReportDefinition.Sections(7)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			' Index 8 is the last of the nine sections, so removing any section from the layout
			' makes this lookup run past the end of the collection.
			Return Me.ReportDefinition.Sections(8)
		End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' Logo is parameter 0 here, not last as in PurchaseBillPrint, and CompanyName is index
            ' 2 rather than 1.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Currency() As CrystalDecisions.Shared.IParameterField
        Get
            ' Currency is the second parameter, directly after Logo.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' This index moves if a parameter is inserted before CompanyName in the layout.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Add() As CrystalDecisions.Shared.IParameterField
        Get
            ' Add and SubAdd are adjacent, at 3 and 4, so swapping them in the layout swaps what
            ' these two accessors return.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_SubAdd() As CrystalDecisions.Shared.IParameterField
        Get
            ' SubAdd at 4 closes the run of company heading parameters that starts with Logo at 0.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_TrNo() As CrystalDecisions.Shared.IParameterField
        Get
            ' TrNo sits at 5, between the heading parameters and AccountLedger.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_AccountLedger() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 6 is the last parameter before the filter group that starts at 7.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_FromDate() As CrystalDecisions.Shared.IParameterField
        Get
            ' The filter parameters sit at the end: FromDate at 7, ToDate at 8, Type at 9 and
            ' Ledger at 10. AccountLedger at 6 is a separate parameter from Ledger at 10.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_ToDate() As CrystalDecisions.Shared.IParameterField
        Get
            ' ToDate directly follows FromDate, so the two accessors must be changed together if
            ' the date parameters are reordered.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Type() As CrystalDecisions.Shared.IParameterField
        Get
            ' Type is at 9, between the date range and Ledger.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property
    
    <Browsable(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Ledger() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 10 is the last of the eleven parameters (0 to 10), so removing any parameter
            ' from the layout leaves this lookup past the end of the collection.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property
End Class
End Namespace
