' Handles keys, button clicks and text edits on a customer material-return form. In the
' bill-reference grid, F2 or Enter in column 3 opens BillRefHelp, and those keys move the cursor
' from column 3 to 4 to 7, then to column 3 of the next row. Grid button clicks and
' credit-discount edits rerun the grid calculations. A bill-type change calls GetCNType.
Namespace ELMEVEX
Partial Public Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

    Private Const COLAct_Return As Integer = 13
    Private WithEvents TextBoxMRNo As System.Windows.Forms.TextBox
    Private WithEvents TextBoxCreditDiscount As System.Windows.Forms.TextBox

    Private Sub GrdBillRef_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdBillRef.KeyDownEvent
        Dim Lastcol As Long
        Dim LastRow As Long

        With GrdBillRef
            If eventArgs.keyCode = System.Windows.Forms.Keys.F2 Or eventArgs.keyCode = System.Windows.Forms.Keys.Enter Then
                Lastcol = .ActiveCol
                LastRow = .ActiveRow

                If 3 = .ActiveCol Then
                    BillRefHelp(.ActiveCol, .ActiveRow)
                End If
            End If
        End With

        ' Lastcol is set only for F2 or Enter, so any other key leaves it at 0 and falls to Case
        ' Else without moving the cursor.
        Select Case Lastcol

            Case 3
                GrdBillRef.SetActiveCell(4, GrdBillRef.ActiveRow)
                GrdBillRef.Focus()

            Case 4
                GrdBillRef.SetActiveCell(7, GrdBillRef.ActiveRow)
                GrdBillRef.Focus()

            Case 7
                ' After column 7 the cursor wraps to column 3 one row down.
                GrdBillRef.SetActiveCell(3, GrdBillRef.ActiveRow + 1)
                GrdBillRef.Focus()

            Case Else

        End Select
    End Sub

    Private Sub ComboBoxBillType_SelectedIndexChanged(sender As Object, e As EventArgs)
        GetCNType()
    End Sub

    Private Sub GrdOtherCharges_ButtonClicked(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent)
        GridCalc_Other()
        GridCalculation(1)
    End Sub

    Private Sub TextBoxName_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub GrdBillRef_ButtonClicked(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles GrdBillRef.ButtonClicked
        GridCalc_BillRef()
    End Sub

    Private Sub TextBoxMRNo_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        ' Text made only of spaces counts as empty, so both the text and its Tag are blanked.
        If Trim(TextBoxMRNo.Text) = "" Then
            TextBoxMRNo.Text = ""
            TextBoxMRNo.Tag = ""
        End If
    End Sub

    Private Sub TextBoxCreditDiscount_TextChanged(sender As Object, e As EventArgs)
        GridCalculation(1)
    End Sub

    Private Sub TextBoxCreditDiscount_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim gobjSearch As New clsGblSearch
        ' The default "0.00" is cleared before the key is checked, so the first keystroke starts a
        ' new number.
        If TextBoxCreditDiscount.Text = "0.00" Then
            TextBoxCreditDiscount.Text = ""
        End If
        ' The key is suppressed whenever CheckNumber returns True.
        eventArgs.Handled = gobjSearch.CheckNumber(TextBoxCreditDiscount.Text, 2, eventArgs)
    End Sub
End Class
End Namespace
