' Holds this purchase order form's state fields, builds its controls via the designer's
' InitializeComponent, and releases designer components before the base form's own disposal.
Imports System.Windows.Forms.Application
Imports System.Object
Imports System.Net.Mime.MediaTypeNames
Imports System.Math
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint
Imports FarPoint.Win
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim BoolCaption As Boolean = False
    Dim boolgridValidation As Boolean = False
    Dim Voc_Id As Long = 0
    Dim FileContent As String = "C:\PurchasePDF"
    Public POId As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit Dispose call releases components, which stays Nothing when the
            ' designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
