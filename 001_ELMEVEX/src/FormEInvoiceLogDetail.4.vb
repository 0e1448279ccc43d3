' Clears the bill number box, both its text and its Tag, when the payment mode selection changes
' to one of its first four entries.
Imports BarcodeLib.Barcode.WinForms
Imports BusinessRefinery.Barcode.Win
Imports ELMEVEX
Imports System.Data.SqlClient
Imports ADODB
Imports Newtonsoft.Json


Namespace ELMEVEX
Partial Public Class FormEInvoiceLogDetail
    Inherits System.Windows.Forms.Form

    Private Sub Cmbpaymentmode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmbpaymentmode.SelectedIndexChanged
        ' A selected index of -1 (no selection) or 4 and above matches no branch, so the bill
        ' number is kept.
        If Cmbpaymentmode.SelectedIndex = 0 Then

            ' The Tag is cleared along with the Text, so no stored value is left behind.
            TextboxBillNo.Tag = ""
            TextboxBillNo.Text = ""

        ElseIf Cmbpaymentmode.SelectedIndex = 1 Then

            TextboxBillNo.Tag = ""
            TextboxBillNo.Text = ""

        ElseIf Cmbpaymentmode.SelectedIndex = 2 Then

            TextboxBillNo.Tag = ""
            TextboxBillNo.Text = ""

        ElseIf Cmbpaymentmode.SelectedIndex = 3 Then


            TextboxBillNo.Tag = ""
            TextboxBillNo.Text = ""

        End If
    End Sub
    
End Class
End Namespace
