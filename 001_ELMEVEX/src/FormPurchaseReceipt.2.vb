' Holds form state fields plus construction and disposal, where Dispose frees the component
' container only when disposing is True.
#Disable Warning BC42025 ' Access of shared member, constant member, enum member or nested type through an instance

Imports ELMEVEX.ELMEVEXMsgBox
Imports System.Data.SqlClient
Imports BarcodeLib.Barcode
Imports System.IO.StringReader
Imports System.Net.Mail
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace ELMEVEX
Partial Public Class FormPurchaseReceipt
    Inherits System.Windows.Forms.Form

    Dim BoolCaption As Boolean = False
    Dim serialdt As New DataTable
    Dim Voc_Id As Long = 0
    Dim FileContent As String = "C:\PurchasePDF"
    Dim getId As String = ""
    ''' <summary>
    ''' Public, so code outside the form can read or set it; starts at 0.
    ''' </summary>
    Public IRId As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
