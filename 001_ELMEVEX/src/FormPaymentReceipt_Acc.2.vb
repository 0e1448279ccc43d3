' Holds per-instance settings and identifiers for the receipt form, builds its controls in the
' constructor, and releases its designer components before the base form when disposed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Web.Mail
Imports ADODB
Imports System.Math
Imports System.Drawing.Printing
Imports CloseButton
Namespace ELMEVEX
Partial Public Class FormPaymentReceipt_Acc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim WithDcRate As String = ""
    Dim DirectPrint As String = ""
    Dim Signature As String = ""
    Dim AccType As String = ""
    Dim AddressReq As String = "N"
    Dim Voc_Id As Long = 0
    Dim Adv_Avail As Boolean = False
    ''' <summary>
    ''' Public, so code outside the form can read or set it; it starts at 0.
    ''' </summary>
    Public ReceipId As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
