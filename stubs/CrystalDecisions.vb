' Stand-in for Crystal Reports (CrystalDecisions.*), a renderer: ReportDocument keeps the report path
' it loads (the .rpt layouts are not read), the parameter values and the table logon info it is given;
' Export writes a simple PDF of its name and parameters to the disk file of its ExportOptions,
' PrintToPrinter prints the same lines, and CrystalReportViewer shows them when ReportSource is set.
' ReportClass, Section, IParameterField and the ICachedReport types let the generated report wrappers
' compile unchanged.
Imports System.ComponentModel
Imports System.IO
Imports System.Linq
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.[Shared]
    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum
    Public Enum ExportDestinationType
        DiskFile = 1
    End Enum
    Public Class ExportOptions
        Public Property ExportFormatType As ExportFormatType
        Public Property ExportDestinationType As ExportDestinationType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class
    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class
    Public Class PdfRtfWordFormatOptions
    End Class
    Public Class ConnectionInfo
        Public Property ServerName As String
        Public Property DatabaseName As String
        Public Property UserID As String
        Public Property Password As String
    End Class
    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class
    Public Class TableLogOnInfos
    End Class
    Public Class ParameterValues
    End Class
    Public Class ParameterDiscreteValue
    End Class
    Public Interface IParameterField
    End Interface
    Public Class RequestContext
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Inherits Component
        Private path As String = ""

        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition

        ''' <summary>Keeps the path; the layout file itself is not read.</summary>
        Public Sub Load(filename As String)
            path = filename
        End Sub

        ''' <summary>Sets a parameter's value, adding the parameter field on first use.</summary>
        Public Sub SetParameterValue(name As String, val As Object)
            Dim f = DataDefinition.ParameterFields.FirstOrDefault(Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
            If f Is Nothing Then f = New ParameterFieldDefinition With {.Name = name} : DataDefinition.ParameterFields.Add(f)
            f.Value = Convert.ToString(val)
        End Sub

        Public Sub Export()
            Export(ExportOptions)
        End Sub

        ''' <summary>Writes the report as PDF to the DiskFileDestinationOptions file of the options.</summary>
        Public Sub Export(options As ExportOptions)
            Dim disk = TryCast(options.DestinationOptions, DiskFileDestinationOptions)
            If options.ExportDestinationType <> ExportDestinationType.DiskFile OrElse disk Is Nothing OrElse String.IsNullOrEmpty(disk.DiskFileName) Then Throw New ArgumentException("Export needs a disk file destination with a file name.")
            If options.ExportFormatType <> ExportFormatType.PortableDocFormat Then Throw New NotSupportedException("Only PDF export is supported.")
            File.WriteAllBytes(disk.DiskFileName, Stubs.ReportText.Pdf(Stubs.ReportText.Lines(path, Parameters, New DataTable() {})))
        End Sub

        ''' <summary>Prints the report lines; all pages are printed whatever startPageN/endPageN say.</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Stubs.ReportText.Print(Stubs.ReportText.Lines(path, Parameters, New DataTable() {}), nCopies, collated)
        End Sub

        Friend ReadOnly Property Title As String
            Get
                Return path
            End Get
        End Property

        Friend ReadOnly Property Parameters As IEnumerable(Of KeyValuePair(Of String, String))
            Get
                Return DataDefinition.ParameterFields.Select(Function(p) New KeyValuePair(Of String, String)(p.Name, p.Value))
            End Get
        End Property
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField
        Friend Name As String, Value As String
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New List(Of ParameterFieldDefinition)
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>The tables of the layout: empty, as the .rpt layouts are not read.</summary>
    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Public Property LogOnInfo As New TableLogOnInfo

        Public Sub ApplyLogOnInfo(info As TableLogOnInfo)
            LogOnInfo = info
        End Sub
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(1)
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ''' <summary>Shows the name and parameters of the ReportDocument set as ReportSource.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl
        Private src As Object

        Public Property ActiveViewIndex As Integer
        Public Property EnableDrillDown As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String
        Public Property ShowCloseButton As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowParameterPanelButton As Boolean
        Public Property ShowRefreshButton As Boolean

        Public Property ReportSource As Object
            Get
                Return src
            End Get
            Set(value As Object)
                src = value
                Dim r = TryCast(value, CrystalReports.Engine.ReportDocument)
                If r IsNot Nothing Then Stubs.ReportText.Show(Me, r.Title, r.Parameters, New DataTable() {})
            End Set
        End Property
    End Class
End Namespace
