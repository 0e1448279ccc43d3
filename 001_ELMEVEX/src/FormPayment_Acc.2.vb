Imports ADODB

Namespace ELMEVEX
Partial Public Class FormPayment_Acc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim WithDcRate As String = ""
    Dim DirectPrint As String = ""
    Dim Signature As String = ""
    Dim PayReq_Req As String = ""
    Dim AccType As String = ""
    Dim Voc_Id As Int64 = 0
    Dim Adv_Avail As Boolean = False
    Public PaymentId As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components stays Nothing when the designer adds none, so it is checked before
            ' disposing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its resources even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
