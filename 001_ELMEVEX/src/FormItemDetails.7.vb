' Event handlers for an item-details form: close and minimize buttons, opening the document behind
' a ledger grid row, and lookup dialogs that fill the branch and customer boxes. Each lookup runs
' on F2 or Enter, or on a click of its label, which passes a made-up F2 key event. Each lookup
' writes the chosen name to the box's Text and the chosen id to its Tag. The customer branch
' lookup reads the customer Tag, and the customer lookup reads the company Tag. Clearing a box by
' typing resets its Tag, and clearing the company branch also empties the grid.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic

Namespace ELMEVEX
Partial Public Class FormItemDetails
    Inherits System.Windows.Forms.Form

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Asks for confirmation with the shared close message; only a Yes answer closes the form.
        If MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Acts only on a double-click in the invoice number column. The row's type text picks which
    ''' form opens, and the id comes from the invoice cell's CellTag.
    ''' </summary>
    Private Sub GridLedgerIW_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridLedgerIW.DblClick

        Dim strType As String
        Dim frmMdiMain As MdiMain

        With GridLedgerIW
            ' The spread control reads Text and CellTag from the current Row and Col. These must
            ' be set before each read.
            .Row = .ActiveRow
            If .ActiveCol = COLInvNo Then


                .Col = COLType
                strType = .Text

                ' Switches back to the invoice column so that CellTag gives the document id rather
                ' than the type cell's tag.
                .Col = COLInvNo

                ' Type strings are compared exactly, so any other value, or a different case,
                ' opens nothing.
                If strType = "Sales" Then

                    ' The id is stored globally even when it is zero. The form is created only for
                    ' a positive id, so a blank CellTag (Val gives 0) opens nothing.
                    RSalesbillId = Val(.CellTag)
                    If Val(.CellTag) > 0 Then
                        Dim ObjSB As New FormSalesBill
                        ObjSB.Tag = "SalesRegister"
                        ObjSB.Show()
                    End If


                ElseIf strType = "Purchase" Then

                    RPurBillId = Val(.CellTag)
                    If Val(.CellTag) > 0 Then
                        Dim ObjPB As New FormPurchaseBillNew
                        ObjPB.Tag = "PurchaseRegister"
                        ObjPB.Show()
                    End If


                ElseIf strType = "Debit" Then

                    ' Debit and Credit rows also store their id in RPurBillId, the same global
                    ' used for purchases.
                    RPurBillId = Val(.CellTag)
                    If Val(.CellTag) > 0 Then
                        Dim ObjDN As New FormMaterialReturn
                        ObjDN.Tag = "ItemDebitNote"
                        ' The toolbar takes its images from an MdiMain instance created for this
                        ' debit note and disposed when the debit note closes.
                        frmMdiMain = New MdiMain
                        ' The lambda keeps its own reference to this MdiMain. Disposing it on
                        ' FormClosed ties the image list's lifetime to the debit note form.
                        ObjDN.tbrGeneral.ImageList = frmMdiMain.imgIcon
                        AddHandler ObjDN.FormClosed, Sub(s As Object, a As FormClosedEventArgs) frmMdiMain.Dispose()
                        ObjDN.Show()
                    End If
                ElseIf strType = "Credit" Then
                    RPurBillId = Val(.CellTag)
                    If Val(.CellTag) > 0 Then
                        Dim ObjMRC As New FormMaterialReturnfromcustomer
                        ObjMRC.Tag = "ItemCreditNote"
                        ObjMRC.Show()

                    End If
                End If
            End If
        End With


    End Sub

    Private Sub lblBranchName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBranchName.Click
        Dim evt As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        ' Reuses the key handler with F2 so a label click runs the same lookup as pressing F2 in
        ' the box.
        txtBranchName_KeyDown(sender, evt)
    End Sub

    Private Sub Branch_Help()

        Dim strCondition As String = ""
        Dim clsCommon As New clsGblSearch
        Dim Ret As New clsGblSearch.ELMEVEX_CompanyBranchType

        Ret = New clsGblSearch.ELMEVEX_CompanyBranchType

        Try

            ' The condition starts with " And " because the search class appends it to its own
            ' query. A non-numeric gblCompId gives Val 0.
            strCondition = strCondition & " And TCM.Company_Id= " & Val(gblCompId)

            Ret = clsCommon.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), strCondition)

            ' Text and Tag change only when the search reports a selection. A cancelled search
            ' leaves the previous values in place.
            If Ret.Ret = True Then
                txtBranchName.Text = Trim(Ret.Branch_Name)
                txtBranchName.Tag = Val(Ret.Branch_Id)
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub Cus_Branch_Help()

        Dim strCondition As String = ""
        Dim clsCommon As New clsGblSearch
        Dim Ret As New clsGblSearch.ELMEVEX_BranchType

        Ret = New clsGblSearch.ELMEVEX_BranchType

        Try

            ' A customer must be chosen first. Because the customer KeyUp handler sets the Tag to
            ' "" and Val("") is 0, a cleared customer blocks this lookup.
            If Val(TextBoxCustomer.Tag) <> 0 Then
                strCondition = " And TBM.Customer_Id = " & Val(TextBoxCustomer.Tag)
            Else
                MsgBox("Please Select Ledger", MsgBoxStyle.Critical, Me.Text)
                ' Exit Sub leaves before any search runs, with focus moved to the customer box.
                TextBoxCustomer.Focus() : Exit Sub
            End If

            Ret = clsCommon.ELMEVEX_BranchHelp(Trim(TextBoxCusBranch.Text), strCondition)

            If Ret.Ret = True Then
                TextBoxCusBranch.Text = Trim(Ret.Branch_Name)
                TextBoxCusBranch.Tag = Val(Ret.Branch_Id)
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    Private Sub txtBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Branch_Help()
        End If
    End Sub

    Private Sub txtBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyUp
        ' When the box is emptied, the branch id resets to 0. Setting MaxRows to 0 and then to 10
        ' discards all grid rows and leaves ten blank ones.
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
            GridLedgerIW.MaxRows = 0
            GridLedgerIW.MaxRows = 10
        End If
    End Sub

    Private Sub FormItemDetails_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Passes the closing event args and the form to the shared helper on every close,
        ' including closes from the button and Escape.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormItemDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The comparison binds as (KeyCode = Escape) = True, so only the Escape key closes the
        ' form.
        If e.KeyCode = Keys.Escape = True Then
            Me.Close()
        End If
    End Sub

    Private Sub FormItemDetails_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Minimized switches to the tool-window border and Normal restores the sizable border. A
        ' maximized state leaves the border unchanged.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If

    End Sub

    Private Sub LabelCustomerName_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If
    End Sub

    Private Sub LabelCustomerName_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        Dim evt As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        ' Calls the _1 handler, which is the one bound to TextBoxCustomer.KeyDown by Handles.
        TextBoxCustomer_KeyDown_1(sender, evt)
    End Sub

    Private Sub Customer_Help()

        Dim strCondition As String = ""
        Dim clsCommon As New clsGblSearch
        Dim Ret As New clsGblSearch.ELMEVEX_CustomerType

        Ret = New clsGblSearch.ELMEVEX_CustomerType

        Try

            ' The user's Customer_Log flag picks between two searches. Any value other than "N" or
            ' "Y" runs no search, and the box keeps its current values.
            If Trim(gblUserDet.Customer_Log) = "N" Then

                ' A report type of "R" excludes customers of type B; any other report type
                ' excludes type A.
                If UCase(CommonMessages.ReportType) = "R" Then
                    strCondition = strCondition & " And tc.Type<>'B' "
                Else
                    strCondition = strCondition & " And tc.Type<>'A' "
                End If

                strCondition = strCondition & " and tc.Active = 'Y'"
                ' Allows customers of the company in TextBoxCompany.Tag or customers marked
                ' Common=1. With no company chosen, Val gives 0 and only common customers match.
                strCondition = strCondition & " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "
                strCondition = strCondition & " and GroupName = 'Sundry Debtors'"

                Ret = clsCommon.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), strCondition, "")

                If Ret.Ret = True Then
                    TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                    TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                End If


            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                ' This condition has no leading " And ", unlike the other branch, and limits the
                ' search to customers linked to the current user id.
                strCondition = " Customer_Log = 'Y' "
                strCondition = strCondition & " and userID = " & Val(gblUserId)
                Ret = clsCommon.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), strCondition)

                If Ret.Ret = True Then
                    TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                    TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                End If
            End If


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub TextBoxCustomer_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' Clearing the customer also clears the customer branch, because that branch belonged to
        ' the previous customer. The "" Tags later read as 0 through Val.
        If TextBoxCustomer.Text = "" Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
            TextBoxCusBranch.Text = ""
            TextBoxCusBranch.Tag = ""
        End If
    End Sub

    Private Sub LabelCusBranch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCusBranch.Click
        Dim evt As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxCusBranch_KeyDown(sender, evt)
    End Sub

    Private Sub TextBoxCusBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCusBranch.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Cus_Branch_Help()
        End If
    End Sub

    Private Sub TextBoxCusBranch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCusBranch.KeyUp
        ' An emptied branch box drops its stored id so a stale branch is not kept.
        If TextBoxCusBranch.Text = "" Then
            TextBoxCusBranch.Text = ""
            TextBoxCusBranch.Tag = ""
        End If
    End Sub


End Class
End Namespace
