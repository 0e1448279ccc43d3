' Handlers for a report form's grid and window behaviour. Escape closes the form, and minimizing
' or restoring swaps the border style. Double-clicking a row's third column reads a numeric id
' from the first column's cell tag into the shared gblDebitNoteId and opens a FormMaterialReturn
' for positive ids. Several handlers are empty.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class FormPurSalesRtnReport
    Inherits System.Windows.Forms.Form
    Friend WithEvents GridDtls As AxFPSpreadADO.AxfpSpread
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Private Sub FormPurchaseReport_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape Then
            Close()
        End If
    End Sub
    Private Sub LabelDateType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Maximized matches neither branch, so the border style stays as it was.
    ''' </summary>
    Private Sub FormPurchaseReport_SizeChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf WindowState = System.Windows.Forms.FormWindowState.Normal Then
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
    Private Sub GridDtls_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_DblClickEvent)
        With GridDtls
            ' Cell reads such as CellTag use the current Row and Col, so these are pointed at the
            ' clicked row first.
            .Row = .ActiveRow
            If .ActiveCol = 3 Then
                .Col = 1
                ' Val returns 0 for an empty or non-numeric tag, so gblDebitNoteId is overwritten
                ' with 0 and no form opens.
                gblDebitNoteId = CLng(Val(.CellTag))
                If Val(.CellTag) > 0 Then
                    Dim obj As FormMaterialReturn = New FormMaterialReturn
                    obj.Tag = "DebitNoteReg"
                    ' The new form's toolbar reuses this form's image list.
                    obj.tbrGeneral.ImageList = imgIcon
                    obj.Show()
                End If
            End If
        End With
    End Sub
    Private Sub PanelBody_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs)

    End Sub
    Private Sub TextCGST_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub
    Private Sub Label5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub
End Class
End Namespace
