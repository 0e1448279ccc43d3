' Sets up the form's per-instance state, builds its controls in the constructor, and releases the
' components container before the base Form cleanup runs.
Imports ADODB
Imports Newtonsoft
Imports System.Net.Mail

Namespace ELMEVEX
Partial Public Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form

    Dim BoolCaption As Boolean = False
    Dim Calculation As Boolean = False
    Dim month As Integer = 0
    Dim DateCal As String = ""
    Dim ExpiryDate As String = ""
    Dim AvailLimit As Double = 0
    Dim CreditLimit As Double = 0
    Dim GetFromQuatation As String = ""
    Dim FileContent As String = "C:\SO"
    Dim SplUser As String = "N"
    Dim Voc_Id As Long = 0
    Public SOId As Integer = 0
    ''' <summary>
    ''' Built from Application.StartupPath when the form is created, so the XML file is looked up
    ''' beside the running executable.
    ''' </summary>
    Private xmlFilePath As String = Application.StartupPath & "\Taxledgetdetails.Xml"

    Dim dataSet As DataSet = New DataSet()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Placed in Finally so base Form cleanup still runs even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
