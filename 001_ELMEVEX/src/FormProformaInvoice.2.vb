' Holds the proforma invoice form's field state with defaults, runs designer setup on
' construction, and frees the component container on disposal.
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Math
Namespace ELMEVEX
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public CryXmlPath As String = "C:\xmldata"
    Dim DirectPrint As String = ""
    Dim FileContent As String = "C:\PIPDF"
    Dim DateCal As String = ""
    Dim ExpiryDate As String = ""
    Dim Voc_Id As Long = 0
    Dim SplUser As String = "N"
    Dim CreditLimit As Double = 0
    Dim AvailLimit As Double = 0
    Dim Cnt As Long = 0
    Dim getId As String = ""
    Public Pro_frm_Id As Integer = 0

    ''' <summary>
    ''' Field defaults above are applied before this body runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures base Form disposal runs even if releasing components throws.
        Try
            ' Components are freed only on explicit disposal, not when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
