' Partial form class holding per-instance state fields, a constructor that builds the designer
' controls, and a Dispose override.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BarcodeLib.Barcode.WinForms
Imports Microsoft.Office.Interop
Imports ELMEVEX.LogTable
Imports ELMEVEX.UserRights
Imports ELMEVEX.Validation
Imports Excel = Microsoft.Office.Interop.Excel
Imports ZXing

Namespace ELMEVEX
Partial Public Class FormMaterialReturn
    Inherits System.Windows.Forms.Form

    Dim BoolCaption As Boolean = False
    Dim DCNo As Integer = 0
    Dim ReturnQant As Integer = 0
    ''' <summary>
    ''' Each form instance gets its own two empty, column-less tables.
    ''' </summary>
    Dim serialdt As New DataTable
    Dim serialdeletedt As New DataTable
    Dim Voc_Id As Long = 0
    Dim Roundoffid As Long = 0
    Dim Def_Pur_Disc_Id As Long = 0
    Public DNId As Integer = 0
    Dim dblCgstAmount As Double = 0
    Dim dblSgstAmount As Double = 0
    Dim dblIgstAmount As Double = 0
    Dim dblCessAmount As Double = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, and the null check covers a form
            ' without designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures base disposal runs even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
