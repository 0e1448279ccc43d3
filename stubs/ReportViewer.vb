' Stand-in for the RDLC report viewer (Microsoft.Reporting.WinForms), a renderer: LocalReport keeps the
' report path (the .rdlc layouts are not read), the data tables and the parameters it is given; Render
' returns the bytes of a simple PDF of them, and ReportViewer shows the parameters and one grid per
' data table on RefreshReport.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Linq

Namespace Microsoft.Reporting.WinForms
    Public Enum ZoomMode
        FullPage = 0
        PageWidth = 1
        Percent = 2
    End Enum
    Public Enum DisplayMode
        PrintLayout = 1
    End Enum

    Public Class Warning
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New StringCollection
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As DataTable

        Public Sub New(name As String, dataSourceValue As DataTable)
            Me.Name = name
            Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Private ReadOnly params As New List(Of ReportParameter)

        Public Property ReportPath As String = ""
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New ReportDataSourceCollection

        ''' <summary>Keeps the parameters; one of the same name as an earlier one replaces it.</summary>
        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            For Each p In parameters
                Dim i = params.FindIndex(Function(q) String.Equals(q.Name, p.Name, StringComparison.OrdinalIgnoreCase))
                If i < 0 Then params.Add(p) Else params(i) = p
            Next
        End Sub

        ''' <summary>Renders the report as "PDF" (no other format), returning its bytes.</summary>
        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String, ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("Only PDF rendering is supported.")
            mimeType = "application/pdf" : encoding = Nothing : fileNameExtension = "pdf"
            streams = New String() {} : warnings = New Warning() {}
            Return Stubs.ReportText.Pdf(Stubs.ReportText.Lines(ReportPath, Parameters, Tables))
        End Function

        Friend ReadOnly Property Parameters As IEnumerable(Of KeyValuePair(Of String, String))
            Get
                Return params.Select(Function(p) New KeyValuePair(Of String, String)(p.Name, String.Join(", ", p.Values.Cast(Of String))))
            End Get
        End Property

        ''' <summary>The data tables, each named after its data source.</summary>
        Friend ReadOnly Property Tables As IEnumerable(Of DataTable)
            Get
                Return DataSources.Where(Function(d) d.Value IsNot Nothing).Select(Function(d)
                                                                                      Dim t = d.Value.Copy()
                                                                                      t.TableName = d.Name
                                                                                      Return t
                                                                                  End Function).ToList()
            End Get
        End Property
    End Class

    ''' <summary>Shows the parameters and data tables of its LocalReport on RefreshReport.</summary>
    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Public Property ZoomMode As ZoomMode
        Public Property ZoomPercent As Integer = 100
        Private display As DisplayMode

        Public Sub SetDisplayMode(mode As DisplayMode)
            display = mode
        End Sub

        Public Sub RefreshReport()
            Stubs.ReportText.Show(Me, LocalReport.ReportPath, LocalReport.Parameters, LocalReport.Tables)
        End Sub
    End Class
End Namespace
