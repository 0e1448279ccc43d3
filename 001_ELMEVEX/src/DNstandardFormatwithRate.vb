' Wraps an embedded Crystal Reports definition in a typed report class, and adds a component that
' hands out instances of it. DNstandardFormatwithRate names its .rpt through two resource-name
' properties. Each of its read-only properties returns the item at a fixed position in
' ReportDefinition.Sections or DataDefinition.ParameterFields, so callers can reach a section or
' parameter by name instead of by number. CachedDNstandardFormatwithRate implements ICachedReport:
' CreateReport builds a new DNstandardFormatwithRate and gives it the component's Site, while the
' caching properties return fixed values. The two classes share no state apart from the report
' type, and every typed getter depends on the order of sections and parameters inside the .rpt.
Namespace ELMEVEX
''' <summary>
''' Delivery-note layout with rates. Its getters read sections and parameters by position, the same
''' way as the quotation layout, but with their own index order.
''' </summary>
Public Class DNstandardFormatwithRate
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The constructor sets no fields of its own. Everything the getters read comes through the
    ''' base ReportClass and the resource names declared below.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            ' This is only the file name; the namespace-qualified form is in FullResourceName. The
            ' setter drops assignments, so the value stays the same at run time.
            Return "DNstandardFormatwithRate.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property


    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This is fixed at True, and assignments are ignored in the same way as for the two
            ' resource-name properties.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property


    Public Overrides Property FullResourceName() As String
        Get
            ' This must equal the embedded resource name, including the namespace. Renaming the
            ' .rpt or the namespace without changing this string leaves nothing to load.
            Return "ELMEVEX.DNstandardFormatwithRate.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property


    ''' <summary>
    ''' Browsable(False) and hidden serialization keep these getters out of the property grid and
    ''' out of designer-generated code, because they only read from the loaded report and hold no
    ''' state.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indices follow the section order in the .rpt, not the names. PageHeaderSection3 is
            ' at 3, ahead of PageHeaderSection2 and PageHeaderSection1, and DetailSection2 at 7
            ' comes before DetailSection1 at 8.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property ReportHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The getter returns whatever section is at position 1, whatever that section is
            ' called. If the .rpt had fewer sections, the index would fail only when this getter
            ' runs, not at compile time.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 2 is the last section before the three page-header sections at 3, 4 and 5.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The name ends in 3 but the section sits first among the page headers.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is position 4, between PageHeaderSection3 and PageHeaderSection1.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 5 is the last of the page-header run; Section3 follows it at 6.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 6 sits between the page headers and the two detail sections.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is reached at index 7, one place before DetailSection1, so the two detail
            ' getters cannot be swapped by assuming the numbers in their names.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 8 is followed by Section4 at 9 and Section5 at 10.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the second-to-last section, at index 9.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the last of 11 sections (0 to 10). Reordering or deleting a section in the
            ' .rpt shifts these indices.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property


    ''' <summary>
    ''' The same hidden-from-designer attributes apply to each parameter getter. Each returns an
    ''' IParameterField looked up by position, not by parameter name.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_CompanyName() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter positions differ from the quotation layout even for shared names: Address
            ' is 4 here but 11 there, Logo1 is 7 against 26, Rateformat is 8 against 29, and
            ' Otherreq is 10 against 28.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Logo() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is index 1, next to CompanyName at 0. A caller that sets values through these
            ' getters relies on this order matching the .rpt.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_AuthorisedSignatory() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 2 in ParameterFields.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_LoginuserName() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 3, the last parameter before Address.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Address() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is index 4; the number differs from the same-named parameter elsewhere, so
            ' positions cannot be copied between layouts.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_TC1() As CrystalDecisions.Shared.IParameterField
        Get
            ' TC1 and TC2 sit next to each other at 5 and 6.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_TC2() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 6 comes before Logo1 at 7.
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Logo1() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the second logo-named parameter, at index 7, three places after Logo at 1.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Rateformat() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 8, between Logo1 and Contact_Not_Req_DC.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Contact_Not_Req_DC() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is index 9.
            Return Me.DataDefinition.ParameterFields(9)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Otherreq() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 10, after the contact parameter and before isEway.
            Return Me.DataDefinition.ParameterFields(10)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_isEway() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is index 11, read the same way as every other parameter getter.
            Return Me.DataDefinition.ParameterFields(11)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_QRCode() As CrystalDecisions.Shared.IParameterField
        Get
            ' Position 12 is the second-to-last parameter; Dateandtimereq follows at 13.
            Return Me.DataDefinition.ParameterFields(12)
        End Get
    End Property


    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Dateandtimereq() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the last of 14 parameters (0 to 13). A parameter added to the .rpt ahead of
            ' any of these moves every following index up by one.
            Return Me.DataDefinition.ParameterFields(13)
        End Get
    End Property

End Class

''' <summary>
''' Each report this component hands out is a new DNstandardFormatwithRate carrying this component's
''' site.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedDNstandardFormatwithRate
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' The component keeps no fields. Each member below either returns a fixed value or builds a
    ''' new report when asked.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' This reports True to callers that check whether to cache. The empty setter means an
            ' assigned False has no effect.
            Return True
        End Get
        Set(value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' This always returns False and assigned values are discarded, as with IsCacheable and
    ''' CacheTimeOut.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(value As Boolean)

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the library's default constant and is not tuned here.
            ' Assigned values are dropped by the empty setter.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(value As System.TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' A fresh instance is built on each call, so parameter values set for one report are not seen
    ''' by the next.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' The variable is typed as the concrete report so that Site can be set before it is
        ' returned as a plain ReportDocument.
        Dim rpt As DNstandardFormatwithRate = Nothing
        rpt = New DNstandardFormatwithRate
        ' Copying Site lets the new report see the same container as this component. For a
        ' component that is not sited, Site is Nothing and the report's Site becomes Nothing too.
        rpt.Site = Me.Site
        ' DNstandardFormatwithRate derives from ReportClass, which is a ReportDocument, so it can
        ' be returned without a cast.
        Return rpt
    End Function

    ''' <summary>
    ''' The request is never read and the key is always Nothing.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
End Namespace
