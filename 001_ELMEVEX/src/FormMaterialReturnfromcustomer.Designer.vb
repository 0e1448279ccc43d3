Namespace ELMEVEX
Partial Public Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim BoolCaption As Boolean = False
    Dim DCNo As Integer = 0
    Dim ReturnQant As Integer = 0
    Dim serialdt As New DataTable
    Dim serialdeletedt As New DataTable
    Dim Voc_Id As Long = 0
    Dim Roundoffid As Long = 0

    Public CNId As Integer = 0

    Dim dblCgstAmount As Double = 0
    Dim dblSgstAmount As Double = 0
    Dim dblIgstAmount As Double = 0
    Dim dblCessAmount As Double = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
